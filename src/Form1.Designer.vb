Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PicTitleCg00 = New System.Windows.Forms.PictureBox()
        Me.PicTitleCg01 = New System.Windows.Forms.PictureBox()
        Me.PicTitleCg03 = New System.Windows.Forms.PictureBox()
        Me.PicTitleCg02 = New System.Windows.Forms.PictureBox()
        Me.PicJikiSelect1_0 = New System.Windows.Forms.PictureBox()
        Me.PicJikiSelect1_1 = New System.Windows.Forms.PictureBox()
        Me.PicJikiSelect1_2 = New System.Windows.Forms.PictureBox()
        Me.PicBack2_0_0 = New System.Windows.Forms.PictureBox()
        Me.PicBack2_0_0_Bou00 = New System.Windows.Forms.PictureBox()
        Me.PicBack2_0_0_Wu00 = New System.Windows.Forms.PictureBox()
        Me.PicBack2_0_0_Wd00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01t = New System.Windows.Forms.PictureBox()
        Me.PicJiki02t = New System.Windows.Forms.PictureBox()
        Me.PicJiki03t = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Bkf01 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Bkf01 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Bkf01 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_1 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_1_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_1 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_1_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_1 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_1_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1y = New System.Windows.Forms.PictureBox()
        Me.PicZak1y_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZbak5b = New System.Windows.Forms.PictureBox()
        Me.PicZbak5b_y = New System.Windows.Forms.PictureBox()
        Me.PicZbak5b_s02 = New System.Windows.Forms.PictureBox()
        Me.PicZbak5bb = New System.Windows.Forms.PictureBox()
        Me.PicMyshot1ygy = New System.Windows.Forms.PictureBox()
        Me.PicHahenen_0_7 = New System.Windows.Forms.PictureBox()
        Me.PicItem1_1 = New System.Windows.Forms.PictureBox()
        Me.PicZak1y_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak1y_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak1y_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak1y_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak1y_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicZak1y_Val05 = New System.Windows.Forms.PictureBox()
        Me.PicZak2y = New System.Windows.Forms.PictureBox()
        Me.PicZak2y_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicZak2y_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicZak2y_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicZak2y_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicZak2y_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicZak2y_Val04 = New System.Windows.Forms.PictureBox()
        Me.PicZak2y_Val05 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Op0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_3 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_5 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_4 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_6 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_7 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_8 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_7_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_6_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_3_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_5_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Op0_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Op0_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_0_Op0_0_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_8_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs0_2_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_2_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_0_Op0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_0_Op0_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_3 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_4 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_5 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_6 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_7 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_8 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_9 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_10 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_11 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_0_Op0_1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_10_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_5_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_6_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_9_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_0_Op0_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_11_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_5_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs1_0_Op0_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_3 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_4 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_5 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_6 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_7 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_6_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_7_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_5_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs4_7_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_2_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_0_Op0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1_Op0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_2_Op0_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_0_Op1_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1_Op1_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_3 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_4 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_5 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_6 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_7 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_8 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_9 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_2_Op0_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1_Op1_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_2_Op0_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_8_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_5_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_4_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_3_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_1_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_2_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Sfs2_3_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_0 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_1 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_2 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_3 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_4 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_5 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_6 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_7 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_8 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_9 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_10 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_11 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_12 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_13 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_13_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_5_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_6_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_8_Bkf00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_0_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_12_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_0_Val02 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Robo0_0_Val03 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_4_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_6_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_7_Val00 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_4_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_6_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_0_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_12_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicSt2_Fbs2_7_Val01 = New System.Windows.Forms.PictureBox()
        Me.PicBack3_0_0 = New System.Windows.Forms.PictureBox()
        Me.PicBack4_0_0 = New System.Windows.Forms.PictureBox()
        Me.PicBack2_0_0_Bou01 = New System.Windows.Forms.PictureBox()
        Me.PicBack2_0_0_Wu01 = New System.Windows.Forms.PictureBox()
        Me.PicBack2_0_0_Wd01 = New System.Windows.Forms.PictureBox()
        Me.PicJikiSuu123 = New System.Windows.Forms.PictureBox()
        Me.PicScoreBana0_1 = New System.Windows.Forms.PictureBox()
        Me.PicKz_Stf_1_0 = New System.Windows.Forms.PictureBox()
        Me.PicKz_Stf_2_0 = New System.Windows.Forms.PictureBox()
        Me.PicKz_Stf_3_0 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_2 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_2_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_2 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_2_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_2 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_2_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_3 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_3_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_3 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_3_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_3 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_3_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_4 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_4_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_4 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_4_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_4 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_4_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_5 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_5_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_5 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_5_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_5 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_5_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_6 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_6_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_6 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_6_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_6 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_6_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_7 = New System.Windows.Forms.PictureBox()
        Me.PicJiki01_Shot1_7_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_7 = New System.Windows.Forms.PictureBox()
        Me.PicJiki02_Shot2_7_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_7 = New System.Windows.Forms.PictureBox()
        Me.PicJiki03_Shot3_7_Stf00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameStart00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_StageNo02 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameWarning00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameClear00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_ThankYou00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_CGCA00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_CGOA00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GoodLuck00 = New System.Windows.Forms.PictureBox()
        Me.PicScoreBana0_0 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg00 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg01 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg02 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg03 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg04 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg05 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg06 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg07 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg08 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg09 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg10 = New System.Windows.Forms.PictureBox()
        Me.PicCdCg11 = New System.Windows.Forms.PictureBox()
        Me.PicLayerCg14_1 = New System.Windows.Forms.PictureBox()
        Me.PicLayerCg14_2 = New System.Windows.Forms.PictureBox()
        Me.PicLayerCg14_3 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_CdCg00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_EndCd00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameOver00 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameOver01 = New System.Windows.Forms.PictureBox()
        Me.PicTx1_GameOver02 = New System.Windows.Forms.PictureBox()
        Me.PicJiki1_1_Bld1_1_1 = New System.Windows.Forms.PictureBox()
        Me.PicJiki1_2_Bld1_1_1 = New System.Windows.Forms.PictureBox()
        Me.PicJiki1_3_Bld1_1_1 = New System.Windows.Forms.PictureBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameStart2StageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleBarOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitleBarOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiType1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiType2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiType3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer15ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer25ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer35ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer40ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer45ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer50ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer60ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer70ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer80ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu20ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu30ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu40ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu50ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu100ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuu1000ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MouseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MousePlayOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MousePlayOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiSuuGageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JikiTenmetuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StaffRollKazarigataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackNo1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackNo2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackNo3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackNo4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackNo5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackNo6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackNo7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoPlayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoPlay1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoPlay2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoPlay3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoPlayOffToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionNoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.PicTitleCg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTitleCg01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTitleCg03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTitleCg02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSelect1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSelect1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSelect1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack2_0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack2_0_0_Bou00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack2_0_0_Wu00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack2_0_0_Wd00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Bkf01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_1_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_1_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_1_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZbak5b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZbak5b_y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZbak5b_s02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZbak5bb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicMyshot1ygy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicHahenen_0_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicItem1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak1y_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y_Val04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicZak2y_Val05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Op0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Op0_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_7_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_6_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_5_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Op0_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Op0_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_0_Op0_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_8_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs0_2_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_0_Op0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_0_Op0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_0_Op0_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_0_Op0_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_10_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_5_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_6_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_9_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_0_Op0_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_11_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_5_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs1_0_Op0_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_6_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_7_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_5_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs4_7_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_2_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_0_Op0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1_Op0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_2_Op0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_0_Op0_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_0_Op1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1_Op1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_0_Op1_0_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_2_Op0_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1_Op1_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_2_Op0_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_8_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_5_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_3_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_1_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_2_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Sfs2_3_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_13_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_5_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_6_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_8_Bkf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_0_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_12_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_0_Val02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Robo0_0_Val03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_4_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_6_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_7_Val00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_4_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_6_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_0_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_12_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicSt2_Fbs2_7_Val01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack3_0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack4_0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack2_0_0_Bou01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack2_0_0_Wu01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicBack2_0_0_Wd01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJikiSuu123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicScoreBana0_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicKz_Stf_1_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicKz_Stf_2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicKz_Stf_3_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_2_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_2_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_2_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_3_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_3_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_3_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_4_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_4_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_4_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_5_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_5_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_5_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_6_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_6_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_6_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki01_Shot1_7_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki02_Shot2_7_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki03_Shot3_7_Stf00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameStart00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_StageNo02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameWarning00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameClear00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_ThankYou00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_CGCA00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_CGOA00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GoodLuck00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicScoreBana0_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicCdCg11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerCg14_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerCg14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicLayerCg14_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_CdCg00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_EndCd00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameOver00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameOver01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicTx1_GameOver02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki1_1_Bld1_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki1_2_Bld1_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicJiki1_3_Bld1_1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 40
        '
        'PicTitleCg00
        '
        Me.PicTitleCg00.Location = New System.Drawing.Point(0, 31)
        Me.PicTitleCg00.Name = "PicTitleCg00"
        Me.PicTitleCg00.Size = New System.Drawing.Size(18, 19)
        Me.PicTitleCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitleCg00.TabIndex = 0
        Me.PicTitleCg00.TabStop = False
        Me.PicTitleCg00.Visible = False
        '
        'PicTitleCg01
        '
        Me.PicTitleCg01.Location = New System.Drawing.Point(24, 31)
        Me.PicTitleCg01.Name = "PicTitleCg01"
        Me.PicTitleCg01.Size = New System.Drawing.Size(17, 19)
        Me.PicTitleCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitleCg01.TabIndex = 1
        Me.PicTitleCg01.TabStop = False
        Me.PicTitleCg01.Visible = False
        '
        'PicTitleCg03
        '
        Me.PicTitleCg03.Location = New System.Drawing.Point(47, 31)
        Me.PicTitleCg03.Name = "PicTitleCg03"
        Me.PicTitleCg03.Size = New System.Drawing.Size(17, 19)
        Me.PicTitleCg03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitleCg03.TabIndex = 2
        Me.PicTitleCg03.TabStop = False
        Me.PicTitleCg03.Visible = False
        '
        'PicTitleCg02
        '
        Me.PicTitleCg02.Location = New System.Drawing.Point(70, 31)
        Me.PicTitleCg02.Name = "PicTitleCg02"
        Me.PicTitleCg02.Size = New System.Drawing.Size(18, 19)
        Me.PicTitleCg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTitleCg02.TabIndex = 3
        Me.PicTitleCg02.TabStop = False
        Me.PicTitleCg02.Visible = False
        '
        'PicJikiSelect1_0
        '
        Me.PicJikiSelect1_0.Location = New System.Drawing.Point(94, 31)
        Me.PicJikiSelect1_0.Name = "PicJikiSelect1_0"
        Me.PicJikiSelect1_0.Size = New System.Drawing.Size(19, 19)
        Me.PicJikiSelect1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect1_0.TabIndex = 4
        Me.PicJikiSelect1_0.TabStop = False
        Me.PicJikiSelect1_0.Visible = False
        '
        'PicJikiSelect1_1
        '
        Me.PicJikiSelect1_1.Location = New System.Drawing.Point(119, 31)
        Me.PicJikiSelect1_1.Name = "PicJikiSelect1_1"
        Me.PicJikiSelect1_1.Size = New System.Drawing.Size(19, 19)
        Me.PicJikiSelect1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect1_1.TabIndex = 5
        Me.PicJikiSelect1_1.TabStop = False
        Me.PicJikiSelect1_1.Visible = False
        '
        'PicJikiSelect1_2
        '
        Me.PicJikiSelect1_2.Location = New System.Drawing.Point(144, 31)
        Me.PicJikiSelect1_2.Name = "PicJikiSelect1_2"
        Me.PicJikiSelect1_2.Size = New System.Drawing.Size(18, 19)
        Me.PicJikiSelect1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJikiSelect1_2.TabIndex = 6
        Me.PicJikiSelect1_2.TabStop = False
        Me.PicJikiSelect1_2.Visible = False
        '
        'PicBack2_0_0
        '
        Me.PicBack2_0_0.Location = New System.Drawing.Point(168, 31)
        Me.PicBack2_0_0.Name = "PicBack2_0_0"
        Me.PicBack2_0_0.Size = New System.Drawing.Size(18, 19)
        Me.PicBack2_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0.TabIndex = 7
        Me.PicBack2_0_0.TabStop = False
        Me.PicBack2_0_0.Visible = False
        '
        'PicBack2_0_0_Bou00
        '
        Me.PicBack2_0_0_Bou00.Location = New System.Drawing.Point(192, 31)
        Me.PicBack2_0_0_Bou00.Name = "PicBack2_0_0_Bou00"
        Me.PicBack2_0_0_Bou00.Size = New System.Drawing.Size(17, 19)
        Me.PicBack2_0_0_Bou00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Bou00.TabIndex = 8
        Me.PicBack2_0_0_Bou00.TabStop = False
        Me.PicBack2_0_0_Bou00.Visible = False
        '
        'PicBack2_0_0_Wu00
        '
        Me.PicBack2_0_0_Wu00.Location = New System.Drawing.Point(215, 31)
        Me.PicBack2_0_0_Wu00.Name = "PicBack2_0_0_Wu00"
        Me.PicBack2_0_0_Wu00.Size = New System.Drawing.Size(17, 19)
        Me.PicBack2_0_0_Wu00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Wu00.TabIndex = 9
        Me.PicBack2_0_0_Wu00.TabStop = False
        Me.PicBack2_0_0_Wu00.Visible = False
        '
        'PicBack2_0_0_Wd00
        '
        Me.PicBack2_0_0_Wd00.Location = New System.Drawing.Point(238, 31)
        Me.PicBack2_0_0_Wd00.Name = "PicBack2_0_0_Wd00"
        Me.PicBack2_0_0_Wd00.Size = New System.Drawing.Size(17, 19)
        Me.PicBack2_0_0_Wd00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicBack2_0_0_Wd00.TabIndex = 10
        Me.PicBack2_0_0_Wd00.TabStop = False
        Me.PicBack2_0_0_Wd00.Visible = False
        '
        'PicJiki01
        '
        Me.PicJiki01.Location = New System.Drawing.Point(261, 31)
        Me.PicJiki01.Name = "PicJiki01"
        Me.PicJiki01.Size = New System.Drawing.Size(17, 19)
        Me.PicJiki01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki01.TabIndex = 11
        Me.PicJiki01.TabStop = False
        Me.PicJiki01.Visible = False
        '
        'PicJiki02
        '
        Me.PicJiki02.Location = New System.Drawing.Point(284, 31)
        Me.PicJiki02.Name = "PicJiki02"
        Me.PicJiki02.Size = New System.Drawing.Size(16, 19)
        Me.PicJiki02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki02.TabIndex = 12
        Me.PicJiki02.TabStop = False
        Me.PicJiki02.Visible = False
        '
        'PicJiki03
        '
        Me.PicJiki03.Location = New System.Drawing.Point(306, 31)
        Me.PicJiki03.Name = "PicJiki03"
        Me.PicJiki03.Size = New System.Drawing.Size(18, 19)
        Me.PicJiki03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki03.TabIndex = 13
        Me.PicJiki03.TabStop = False
        Me.PicJiki03.Visible = False
        '
        'PicJiki01t
        '
        Me.PicJiki01t.Location = New System.Drawing.Point(330, 31)
        Me.PicJiki01t.Name = "PicJiki01t"
        Me.PicJiki01t.Size = New System.Drawing.Size(19, 19)
        Me.PicJiki01t.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki01t.TabIndex = 14
        Me.PicJiki01t.TabStop = False
        Me.PicJiki01t.Visible = False
        '
        'PicJiki02t
        '
        Me.PicJiki02t.Location = New System.Drawing.Point(355, 31)
        Me.PicJiki02t.Name = "PicJiki02t"
        Me.PicJiki02t.Size = New System.Drawing.Size(20, 19)
        Me.PicJiki02t.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki02t.TabIndex = 15
        Me.PicJiki02t.TabStop = False
        Me.PicJiki02t.Visible = False
        '
        'PicJiki03t
        '
        Me.PicJiki03t.Location = New System.Drawing.Point(381, 31)
        Me.PicJiki03t.Name = "PicJiki03t"
        Me.PicJiki03t.Size = New System.Drawing.Size(19, 19)
        Me.PicJiki03t.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki03t.TabIndex = 16
        Me.PicJiki03t.TabStop = False
        Me.PicJiki03t.Visible = False
        '
        'PicJiki01_Bkf01
        '
        Me.PicJiki01_Bkf01.Location = New System.Drawing.Point(406, 31)
        Me.PicJiki01_Bkf01.Name = "PicJiki01_Bkf01"
        Me.PicJiki01_Bkf01.Size = New System.Drawing.Size(18, 19)
        Me.PicJiki01_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki01_Bkf01.TabIndex = 17
        Me.PicJiki01_Bkf01.TabStop = False
        Me.PicJiki01_Bkf01.Visible = False
        '
        'PicJiki02_Bkf01
        '
        Me.PicJiki02_Bkf01.Location = New System.Drawing.Point(430, 31)
        Me.PicJiki02_Bkf01.Name = "PicJiki02_Bkf01"
        Me.PicJiki02_Bkf01.Size = New System.Drawing.Size(18, 19)
        Me.PicJiki02_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki02_Bkf01.TabIndex = 18
        Me.PicJiki02_Bkf01.TabStop = False
        Me.PicJiki02_Bkf01.Visible = False
        '
        'PicJiki03_Bkf01
        '
        Me.PicJiki03_Bkf01.Location = New System.Drawing.Point(454, 31)
        Me.PicJiki03_Bkf01.Name = "PicJiki03_Bkf01"
        Me.PicJiki03_Bkf01.Size = New System.Drawing.Size(19, 19)
        Me.PicJiki03_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki03_Bkf01.TabIndex = 19
        Me.PicJiki03_Bkf01.TabStop = False
        Me.PicJiki03_Bkf01.Visible = False
        '
        'PicJiki01_Shot1_1
        '
        Me.PicJiki01_Shot1_1.Location = New System.Drawing.Point(479, 31)
        Me.PicJiki01_Shot1_1.Name = "PicJiki01_Shot1_1"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
