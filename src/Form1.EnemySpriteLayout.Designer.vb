Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'PicJiki01_Shot1_1
        '
        Me.PicJiki01_Shot1_1.Size = New System.Drawing.Size(17, 19)
        Me.PicJiki01_Shot1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki01_Shot1_1.TabIndex = 20
        Me.PicJiki01_Shot1_1.TabStop = False
        Me.PicJiki01_Shot1_1.Visible = False
        '
        'PicJiki01_Shot1_1_Stf00
        '
        Me.PicJiki01_Shot1_1_Stf00.Location = New System.Drawing.Point(502, 31)
        Me.PicJiki01_Shot1_1_Stf00.Name = "PicJiki01_Shot1_1_Stf00"
        Me.PicJiki01_Shot1_1_Stf00.Size = New System.Drawing.Size(15, 19)
        Me.PicJiki01_Shot1_1_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki01_Shot1_1_Stf00.TabIndex = 21
        Me.PicJiki01_Shot1_1_Stf00.TabStop = False
        Me.PicJiki01_Shot1_1_Stf00.Visible = False
        '
        'PicJiki02_Shot2_1
        '
        Me.PicJiki02_Shot2_1.Location = New System.Drawing.Point(523, 31)
        Me.PicJiki02_Shot2_1.Name = "PicJiki02_Shot2_1"
        Me.PicJiki02_Shot2_1.Size = New System.Drawing.Size(15, 19)
        Me.PicJiki02_Shot2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki02_Shot2_1.TabIndex = 22
        Me.PicJiki02_Shot2_1.TabStop = False
        Me.PicJiki02_Shot2_1.Visible = False
        '
        'PicJiki02_Shot2_1_Stf00
        '
        Me.PicJiki02_Shot2_1_Stf00.Location = New System.Drawing.Point(544, 31)
        Me.PicJiki02_Shot2_1_Stf00.Name = "PicJiki02_Shot2_1_Stf00"
        Me.PicJiki02_Shot2_1_Stf00.Size = New System.Drawing.Size(16, 19)
        Me.PicJiki02_Shot2_1_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki02_Shot2_1_Stf00.TabIndex = 23
        Me.PicJiki02_Shot2_1_Stf00.TabStop = False
        Me.PicJiki02_Shot2_1_Stf00.Visible = False
        '
        'PicJiki03_Shot3_1
        '
        Me.PicJiki03_Shot3_1.Location = New System.Drawing.Point(566, 31)
        Me.PicJiki03_Shot3_1.Name = "PicJiki03_Shot3_1"
        Me.PicJiki03_Shot3_1.Size = New System.Drawing.Size(16, 19)
        Me.PicJiki03_Shot3_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki03_Shot3_1.TabIndex = 24
        Me.PicJiki03_Shot3_1.TabStop = False
        Me.PicJiki03_Shot3_1.Visible = False
        '
        'PicJiki03_Shot3_1_Stf00
        '
        Me.PicJiki03_Shot3_1_Stf00.Location = New System.Drawing.Point(588, 31)
        Me.PicJiki03_Shot3_1_Stf00.Name = "PicJiki03_Shot3_1_Stf00"
        Me.PicJiki03_Shot3_1_Stf00.Size = New System.Drawing.Size(17, 19)
        Me.PicJiki03_Shot3_1_Stf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicJiki03_Shot3_1_Stf00.TabIndex = 25
        Me.PicJiki03_Shot3_1_Stf00.TabStop = False
        Me.PicJiki03_Shot3_1_Stf00.Visible = False
        '
        'PicZak1y
        '
        Me.PicZak1y.Location = New System.Drawing.Point(611, 31)
        Me.PicZak1y.Name = "PicZak1y"
        Me.PicZak1y.Size = New System.Drawing.Size(16, 19)
        Me.PicZak1y.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y.TabIndex = 26
        Me.PicZak1y.TabStop = False
        Me.PicZak1y.Visible = False
        '
        'PicZak1y_Bkf00
        '
        Me.PicZak1y_Bkf00.Location = New System.Drawing.Point(633, 31)
        Me.PicZak1y_Bkf00.Name = "PicZak1y_Bkf00"
        Me.PicZak1y_Bkf00.Size = New System.Drawing.Size(17, 19)
        Me.PicZak1y_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y_Bkf00.TabIndex = 27
        Me.PicZak1y_Bkf00.TabStop = False
        Me.PicZak1y_Bkf00.Visible = False
        '
        'PicZbak5b
        '
        Me.PicZbak5b.Location = New System.Drawing.Point(656, 31)
        Me.PicZbak5b.Name = "PicZbak5b"
        Me.PicZbak5b.Size = New System.Drawing.Size(18, 19)
        Me.PicZbak5b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b.TabIndex = 28
        Me.PicZbak5b.TabStop = False
        Me.PicZbak5b.Visible = False
        '
        'PicZbak5b_y
        '
        Me.PicZbak5b_y.Location = New System.Drawing.Point(680, 31)
        Me.PicZbak5b_y.Name = "PicZbak5b_y"
        Me.PicZbak5b_y.Size = New System.Drawing.Size(17, 19)
        Me.PicZbak5b_y.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b_y.TabIndex = 29
        Me.PicZbak5b_y.TabStop = False
        Me.PicZbak5b_y.Visible = False
        '
        'PicZbak5b_s02
        '
        Me.PicZbak5b_s02.Location = New System.Drawing.Point(703, 31)
        Me.PicZbak5b_s02.Name = "PicZbak5b_s02"
        Me.PicZbak5b_s02.Size = New System.Drawing.Size(16, 19)
        Me.PicZbak5b_s02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5b_s02.TabIndex = 30
        Me.PicZbak5b_s02.TabStop = False
        Me.PicZbak5b_s02.Visible = False
        '
        'PicZbak5bb
        '
        Me.PicZbak5bb.Location = New System.Drawing.Point(725, 31)
        Me.PicZbak5bb.Name = "PicZbak5bb"
        Me.PicZbak5bb.Size = New System.Drawing.Size(16, 19)
        Me.PicZbak5bb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZbak5bb.TabIndex = 31
        Me.PicZbak5bb.TabStop = False
        Me.PicZbak5bb.Visible = False
        '
        'PicMyshot1ygy
        '
        Me.PicMyshot1ygy.Location = New System.Drawing.Point(747, 31)
        Me.PicMyshot1ygy.Name = "PicMyshot1ygy"
        Me.PicMyshot1ygy.Size = New System.Drawing.Size(16, 19)
        Me.PicMyshot1ygy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicMyshot1ygy.TabIndex = 32
        Me.PicMyshot1ygy.TabStop = False
        Me.PicMyshot1ygy.Visible = False
        '
        'PicHahenen_0_7
        '
        Me.PicHahenen_0_7.Location = New System.Drawing.Point(769, 31)
        Me.PicHahenen_0_7.Name = "PicHahenen_0_7"
        Me.PicHahenen_0_7.Size = New System.Drawing.Size(17, 19)
        Me.PicHahenen_0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicHahenen_0_7.TabIndex = 33
        Me.PicHahenen_0_7.TabStop = False
        Me.PicHahenen_0_7.Visible = False
        '
        'PicItem1_1
        '
        Me.PicItem1_1.Location = New System.Drawing.Point(792, 31)
        Me.PicItem1_1.Name = "PicItem1_1"
        Me.PicItem1_1.Size = New System.Drawing.Size(17, 19)
        Me.PicItem1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicItem1_1.TabIndex = 34
        Me.PicItem1_1.TabStop = False
        Me.PicItem1_1.Visible = False
        '
        'PicZak1y_Val00
        '
        Me.PicZak1y_Val00.Location = New System.Drawing.Point(815, 31)
        Me.PicZak1y_Val00.Name = "PicZak1y_Val00"
        Me.PicZak1y_Val00.Size = New System.Drawing.Size(18, 19)
        Me.PicZak1y_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y_Val00.TabIndex = 35
        Me.PicZak1y_Val00.TabStop = False
        Me.PicZak1y_Val00.Visible = False
        '
        'PicZak1y_Val01
        '
        Me.PicZak1y_Val01.Location = New System.Drawing.Point(839, 31)
        Me.PicZak1y_Val01.Name = "PicZak1y_Val01"
        Me.PicZak1y_Val01.Size = New System.Drawing.Size(19, 19)
        Me.PicZak1y_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y_Val01.TabIndex = 36
        Me.PicZak1y_Val01.TabStop = False
        Me.PicZak1y_Val01.Visible = False
        '
        'PicZak1y_Val02
        '
        Me.PicZak1y_Val02.Location = New System.Drawing.Point(864, 31)
        Me.PicZak1y_Val02.Name = "PicZak1y_Val02"
        Me.PicZak1y_Val02.Size = New System.Drawing.Size(16, 19)
        Me.PicZak1y_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y_Val02.TabIndex = 37
        Me.PicZak1y_Val02.TabStop = False
        Me.PicZak1y_Val02.Visible = False
        '
        'PicZak1y_Val03
        '
        Me.PicZak1y_Val03.Location = New System.Drawing.Point(886, 31)
        Me.PicZak1y_Val03.Name = "PicZak1y_Val03"
        Me.PicZak1y_Val03.Size = New System.Drawing.Size(17, 19)
        Me.PicZak1y_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y_Val03.TabIndex = 38
        Me.PicZak1y_Val03.TabStop = False
        Me.PicZak1y_Val03.Visible = False
        '
        'PicZak1y_Val04
        '
        Me.PicZak1y_Val04.Location = New System.Drawing.Point(909, 31)
        Me.PicZak1y_Val04.Name = "PicZak1y_Val04"
        Me.PicZak1y_Val04.Size = New System.Drawing.Size(16, 19)
        Me.PicZak1y_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y_Val04.TabIndex = 39
        Me.PicZak1y_Val04.TabStop = False
        Me.PicZak1y_Val04.Visible = False
        '
        'PicZak1y_Val05
        '
        Me.PicZak1y_Val05.Location = New System.Drawing.Point(931, 31)
        Me.PicZak1y_Val05.Name = "PicZak1y_Val05"
        Me.PicZak1y_Val05.Size = New System.Drawing.Size(17, 19)
        Me.PicZak1y_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak1y_Val05.TabIndex = 40
        Me.PicZak1y_Val05.TabStop = False
        Me.PicZak1y_Val05.Visible = False
        '
        'PicZak2y
        '
        Me.PicZak2y.Location = New System.Drawing.Point(954, 31)
        Me.PicZak2y.Name = "PicZak2y"
        Me.PicZak2y.Size = New System.Drawing.Size(17, 19)
        Me.PicZak2y.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y.TabIndex = 41
        Me.PicZak2y.TabStop = False
        Me.PicZak2y.Visible = False
        '
        'PicZak2y_Bkf00
        '
        Me.PicZak2y_Bkf00.Location = New System.Drawing.Point(977, 31)
        Me.PicZak2y_Bkf00.Name = "PicZak2y_Bkf00"
        Me.PicZak2y_Bkf00.Size = New System.Drawing.Size(17, 19)
        Me.PicZak2y_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y_Bkf00.TabIndex = 42
        Me.PicZak2y_Bkf00.TabStop = False
        Me.PicZak2y_Bkf00.Visible = False
        '
        'PicZak2y_Val00
        '
        Me.PicZak2y_Val00.Location = New System.Drawing.Point(1000, 31)
        Me.PicZak2y_Val00.Name = "PicZak2y_Val00"
        Me.PicZak2y_Val00.Size = New System.Drawing.Size(16, 19)
        Me.PicZak2y_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y_Val00.TabIndex = 43
        Me.PicZak2y_Val00.TabStop = False
        Me.PicZak2y_Val00.Visible = False
        '
        'PicZak2y_Val01
        '
        Me.PicZak2y_Val01.Location = New System.Drawing.Point(1022, 31)
        Me.PicZak2y_Val01.Name = "PicZak2y_Val01"
        Me.PicZak2y_Val01.Size = New System.Drawing.Size(17, 19)
        Me.PicZak2y_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y_Val01.TabIndex = 44
        Me.PicZak2y_Val01.TabStop = False
        Me.PicZak2y_Val01.Visible = False
        '
        'PicZak2y_Val02
        '
        Me.PicZak2y_Val02.Location = New System.Drawing.Point(1045, 31)
        Me.PicZak2y_Val02.Name = "PicZak2y_Val02"
        Me.PicZak2y_Val02.Size = New System.Drawing.Size(17, 19)
        Me.PicZak2y_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y_Val02.TabIndex = 45
        Me.PicZak2y_Val02.TabStop = False
        Me.PicZak2y_Val02.Visible = False
        '
        'PicZak2y_Val03
        '
        Me.PicZak2y_Val03.Location = New System.Drawing.Point(1068, 31)
        Me.PicZak2y_Val03.Name = "PicZak2y_Val03"
        Me.PicZak2y_Val03.Size = New System.Drawing.Size(16, 19)
        Me.PicZak2y_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y_Val03.TabIndex = 46
        Me.PicZak2y_Val03.TabStop = False
        Me.PicZak2y_Val03.Visible = False
        '
        'PicZak2y_Val04
        '
        Me.PicZak2y_Val04.Location = New System.Drawing.Point(1090, 31)
        Me.PicZak2y_Val04.Name = "PicZak2y_Val04"
        Me.PicZak2y_Val04.Size = New System.Drawing.Size(18, 19)
        Me.PicZak2y_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y_Val04.TabIndex = 47
        Me.PicZak2y_Val04.TabStop = False
        Me.PicZak2y_Val04.Visible = False
        '
        'PicZak2y_Val05
        '
        Me.PicZak2y_Val05.Location = New System.Drawing.Point(1114, 31)
        Me.PicZak2y_Val05.Name = "PicZak2y_Val05"
        Me.PicZak2y_Val05.Size = New System.Drawing.Size(17, 19)
        Me.PicZak2y_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZak2y_Val05.TabIndex = 48
        Me.PicZak2y_Val05.TabStop = False
        Me.PicZak2y_Val05.Visible = False
        '
        'PicSt2_Sfs0_0_Op0_0
        '
        Me.PicSt2_Sfs0_0_Op0_0.Location = New System.Drawing.Point(1137, 31)
        Me.PicSt2_Sfs0_0_Op0_0.Name = "PicSt2_Sfs0_0_Op0_0"
        Me.PicSt2_Sfs0_0_Op0_0.Size = New System.Drawing.Size(17, 19)
        Me.PicSt2_Sfs0_0_Op0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Op0_0.TabIndex = 49
        Me.PicSt2_Sfs0_0_Op0_0.TabStop = False
        Me.PicSt2_Sfs0_0_Op0_0.Visible = False
        '
        'PicSt2_Sfs0_0
        '
        Me.PicSt2_Sfs0_0.Location = New System.Drawing.Point(0, 56)
        Me.PicSt2_Sfs0_0.Name = "PicSt2_Sfs0_0"
        Me.PicSt2_Sfs0_0.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0.TabIndex = 50
        Me.PicSt2_Sfs0_0.TabStop = False
        Me.PicSt2_Sfs0_0.Visible = False
        '
        'PicSt2_Sfs0_1
        '
        Me.PicSt2_Sfs0_1.Location = New System.Drawing.Point(24, 56)
        Me.PicSt2_Sfs0_1.Name = "PicSt2_Sfs0_1"
        Me.PicSt2_Sfs0_1.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1.TabIndex = 51
        Me.PicSt2_Sfs0_1.TabStop = False
        Me.PicSt2_Sfs0_1.Visible = False
        '
        'PicSt2_Sfs0_2
        '
        Me.PicSt2_Sfs0_2.Location = New System.Drawing.Point(47, 56)
        Me.PicSt2_Sfs0_2.Name = "PicSt2_Sfs0_2"
        Me.PicSt2_Sfs0_2.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2.TabIndex = 52
        Me.PicSt2_Sfs0_2.TabStop = False
        Me.PicSt2_Sfs0_2.Visible = False
        '
        'PicSt2_Sfs0_3
        '
        Me.PicSt2_Sfs0_3.Location = New System.Drawing.Point(70, 56)
        Me.PicSt2_Sfs0_3.Name = "PicSt2_Sfs0_3"
        Me.PicSt2_Sfs0_3.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_3.TabIndex = 53
        Me.PicSt2_Sfs0_3.TabStop = False
        Me.PicSt2_Sfs0_3.Visible = False
        '
        'PicSt2_Sfs0_5
        '
        Me.PicSt2_Sfs0_5.Location = New System.Drawing.Point(94, 56)
        Me.PicSt2_Sfs0_5.Name = "PicSt2_Sfs0_5"
        Me.PicSt2_Sfs0_5.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_5.TabIndex = 54
        Me.PicSt2_Sfs0_5.TabStop = False
        Me.PicSt2_Sfs0_5.Visible = False
        '
        'PicSt2_Sfs0_4
        '
        Me.PicSt2_Sfs0_4.Location = New System.Drawing.Point(119, 56)
        Me.PicSt2_Sfs0_4.Name = "PicSt2_Sfs0_4"
        Me.PicSt2_Sfs0_4.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_4.TabIndex = 55
        Me.PicSt2_Sfs0_4.TabStop = False
        Me.PicSt2_Sfs0_4.Visible = False
        '
        'PicSt2_Sfs0_6
        '
        Me.PicSt2_Sfs0_6.Location = New System.Drawing.Point(144, 56)
        Me.PicSt2_Sfs0_6.Name = "PicSt2_Sfs0_6"
        Me.PicSt2_Sfs0_6.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_6.TabIndex = 56
        Me.PicSt2_Sfs0_6.TabStop = False
        Me.PicSt2_Sfs0_6.Visible = False
        '
        'PicSt2_Sfs0_7
        '
        Me.PicSt2_Sfs0_7.Location = New System.Drawing.Point(168, 56)
        Me.PicSt2_Sfs0_7.Name = "PicSt2_Sfs0_7"
        Me.PicSt2_Sfs0_7.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_7.TabIndex = 57
        Me.PicSt2_Sfs0_7.TabStop = False
        Me.PicSt2_Sfs0_7.Visible = False
        '
        'PicSt2_Sfs0_8
        '
        Me.PicSt2_Sfs0_8.Location = New System.Drawing.Point(192, 56)
        Me.PicSt2_Sfs0_8.Name = "PicSt2_Sfs0_8"
        Me.PicSt2_Sfs0_8.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_8.TabIndex = 58
        Me.PicSt2_Sfs0_8.TabStop = False
        Me.PicSt2_Sfs0_8.Visible = False
        '
        'PicSt2_Sfs0_0_Op0_0_Bkf00
        '
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00.Location = New System.Drawing.Point(215, 56)
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00.Name = "PicSt2_Sfs0_0_Op0_0_Bkf00"
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00.TabIndex = 59
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00.TabStop = False
        Me.PicSt2_Sfs0_0_Op0_0_Bkf00.Visible = False
        '
        'PicSt2_Sfs0_1_Bkf00
        '
        Me.PicSt2_Sfs0_1_Bkf00.Location = New System.Drawing.Point(238, 56)
        Me.PicSt2_Sfs0_1_Bkf00.Name = "PicSt2_Sfs0_1_Bkf00"
        Me.PicSt2_Sfs0_1_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs0_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1_Bkf00.TabIndex = 60
        Me.PicSt2_Sfs0_1_Bkf00.TabStop = False
        Me.PicSt2_Sfs0_1_Bkf00.Visible = False
        '
        'PicSt2_Sfs0_7_Val00
        '
        Me.PicSt2_Sfs0_7_Val00.Location = New System.Drawing.Point(261, 56)
        Me.PicSt2_Sfs0_7_Val00.Name = "PicSt2_Sfs0_7_Val00"
        Me.PicSt2_Sfs0_7_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs0_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_7_Val00.TabIndex = 61
        Me.PicSt2_Sfs0_7_Val00.TabStop = False
        Me.PicSt2_Sfs0_7_Val00.Visible = False
        '
        'PicSt2_Sfs0_6_Val00
        '
        Me.PicSt2_Sfs0_6_Val00.Location = New System.Drawing.Point(284, 56)
        Me.PicSt2_Sfs0_6_Val00.Name = "PicSt2_Sfs0_6_Val00"
        Me.PicSt2_Sfs0_6_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs0_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_6_Val00.TabIndex = 62
        Me.PicSt2_Sfs0_6_Val00.TabStop = False
        Me.PicSt2_Sfs0_6_Val00.Visible = False
        '
        'PicSt2_Sfs0_3_Val00
        '
        Me.PicSt2_Sfs0_3_Val00.Location = New System.Drawing.Point(306, 56)
        Me.PicSt2_Sfs0_3_Val00.Name = "PicSt2_Sfs0_3_Val00"
        Me.PicSt2_Sfs0_3_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs0_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_3_Val00.TabIndex = 63
        Me.PicSt2_Sfs0_3_Val00.TabStop = False
        Me.PicSt2_Sfs0_3_Val00.Visible = False
        '
        'PicSt2_Sfs0_5_Val00
        '
        Me.PicSt2_Sfs0_5_Val00.Location = New System.Drawing.Point(330, 56)
        Me.PicSt2_Sfs0_5_Val00.Name = "PicSt2_Sfs0_5_Val00"
        Me.PicSt2_Sfs0_5_Val00.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs0_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_5_Val00.TabIndex = 64
        Me.PicSt2_Sfs0_5_Val00.TabStop = False
        Me.PicSt2_Sfs0_5_Val00.Visible = False
        '
        'PicSt2_Sfs0_0_Op0_0_Val00
        '
        Me.PicSt2_Sfs0_0_Op0_0_Val00.Location = New System.Drawing.Point(355, 56)
        Me.PicSt2_Sfs0_0_Op0_0_Val00.Name = "PicSt2_Sfs0_0_Op0_0_Val00"
        Me.PicSt2_Sfs0_0_Op0_0_Val00.Size = New System.Drawing.Size(20, 17)
        Me.PicSt2_Sfs0_0_Op0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Op0_0_Val00.TabIndex = 65
        Me.PicSt2_Sfs0_0_Op0_0_Val00.TabStop = False
        Me.PicSt2_Sfs0_0_Op0_0_Val00.Visible = False
        '
        'PicSt2_Sfs0_0_Op0_0_Val01
        '
        Me.PicSt2_Sfs0_0_Op0_0_Val01.Location = New System.Drawing.Point(381, 56)
        Me.PicSt2_Sfs0_0_Op0_0_Val01.Name = "PicSt2_Sfs0_0_Op0_0_Val01"
        Me.PicSt2_Sfs0_0_Op0_0_Val01.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs0_0_Op0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Op0_0_Val01.TabIndex = 66
        Me.PicSt2_Sfs0_0_Op0_0_Val01.TabStop = False
        Me.PicSt2_Sfs0_0_Op0_0_Val01.Visible = False
        '
        'PicSt2_Sfs0_0_Op0_0_Val02
        '
        Me.PicSt2_Sfs0_0_Op0_0_Val02.Location = New System.Drawing.Point(406, 56)
        Me.PicSt2_Sfs0_0_Op0_0_Val02.Name = "PicSt2_Sfs0_0_Op0_0_Val02"
        Me.PicSt2_Sfs0_0_Op0_0_Val02.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs0_0_Op0_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_0_Op0_0_Val02.TabIndex = 67
        Me.PicSt2_Sfs0_0_Op0_0_Val02.TabStop = False
        Me.PicSt2_Sfs0_0_Op0_0_Val02.Visible = False
        '
        'PicSt2_Sfs0_8_Val00
        '
        Me.PicSt2_Sfs0_8_Val00.Location = New System.Drawing.Point(430, 56)
        Me.PicSt2_Sfs0_8_Val00.Name = "PicSt2_Sfs0_8_Val00"
        Me.PicSt2_Sfs0_8_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs0_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_8_Val00.TabIndex = 68
        Me.PicSt2_Sfs0_8_Val00.TabStop = False
        Me.PicSt2_Sfs0_8_Val00.Visible = False
        '
        'PicSt2_Sfs0_1_Val00
        '
        Me.PicSt2_Sfs0_1_Val00.Location = New System.Drawing.Point(454, 56)
        Me.PicSt2_Sfs0_1_Val00.Name = "PicSt2_Sfs0_1_Val00"
        Me.PicSt2_Sfs0_1_Val00.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_1_Val00.TabIndex = 69
        Me.PicSt2_Sfs0_1_Val00.TabStop = False
        Me.PicSt2_Sfs0_1_Val00.Visible = False
        '
        'PicSt2_Sfs0_2_Val00
        '
        Me.PicSt2_Sfs0_2_Val00.Location = New System.Drawing.Point(479, 56)
        Me.PicSt2_Sfs0_2_Val00.Name = "PicSt2_Sfs0_2_Val00"
        Me.PicSt2_Sfs0_2_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2_Val00.TabIndex = 70
        Me.PicSt2_Sfs0_2_Val00.TabStop = False
        Me.PicSt2_Sfs0_2_Val00.Visible = False
        '
        'PicSt2_Sfs0_2_Val01
        '
        Me.PicSt2_Sfs0_2_Val01.Location = New System.Drawing.Point(502, 56)
        Me.PicSt2_Sfs0_2_Val01.Name = "PicSt2_Sfs0_2_Val01"
        Me.PicSt2_Sfs0_2_Val01.Size = New System.Drawing.Size(15, 17)
        Me.PicSt2_Sfs0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs0_2_Val01.TabIndex = 71
        Me.PicSt2_Sfs0_2_Val01.TabStop = False
        Me.PicSt2_Sfs0_2_Val01.Visible = False
        '
        'PicSt2_Robo0_0
        '
        Me.PicSt2_Robo0_0.Location = New System.Drawing.Point(523, 56)
        Me.PicSt2_Robo0_0.Name = "PicSt2_Robo0_0"
        Me.PicSt2_Robo0_0.Size = New System.Drawing.Size(15, 17)
        Me.PicSt2_Robo0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_0.TabIndex = 72
        Me.PicSt2_Robo0_0.TabStop = False
        Me.PicSt2_Robo0_0.Visible = False
        '
        'PicSt2_Robo0_1
        '
        Me.PicSt2_Robo0_1.Location = New System.Drawing.Point(544, 56)
        Me.PicSt2_Robo0_1.Name = "PicSt2_Robo0_1"
        Me.PicSt2_Robo0_1.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Robo0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_1.TabIndex = 73
        Me.PicSt2_Robo0_1.TabStop = False
        Me.PicSt2_Robo0_1.Visible = False
        '
        'PicSt2_Robo0_2
        '
        Me.PicSt2_Robo0_2.Location = New System.Drawing.Point(566, 56)
        Me.PicSt2_Robo0_2.Name = "PicSt2_Robo0_2"
        Me.PicSt2_Robo0_2.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Robo0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_2.TabIndex = 74
        Me.PicSt2_Robo0_2.TabStop = False
        Me.PicSt2_Robo0_2.Visible = False
        '
        'PicSt2_Robo0_1_Bkf00
        '
        Me.PicSt2_Robo0_1_Bkf00.Location = New System.Drawing.Point(588, 56)
        Me.PicSt2_Robo0_1_Bkf00.Name = "PicSt2_Robo0_1_Bkf00"
        Me.PicSt2_Robo0_1_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Robo0_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_1_Bkf00.TabIndex = 75
        Me.PicSt2_Robo0_1_Bkf00.TabStop = False
        Me.PicSt2_Robo0_1_Bkf00.Visible = False
        '
        'PicSt2_Robo0_0_Val00
        '
        Me.PicSt2_Robo0_0_Val00.Location = New System.Drawing.Point(611, 56)
        Me.PicSt2_Robo0_0_Val00.Name = "PicSt2_Robo0_0_Val00"
        Me.PicSt2_Robo0_0_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Robo0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_0_Val00.TabIndex = 76
        Me.PicSt2_Robo0_0_Val00.TabStop = False
        Me.PicSt2_Robo0_0_Val00.Visible = False
        '
        'PicSt2_Robo0_0_Val01
        '
        Me.PicSt2_Robo0_0_Val01.Location = New System.Drawing.Point(633, 56)
        Me.PicSt2_Robo0_0_Val01.Name = "PicSt2_Robo0_0_Val01"
        Me.PicSt2_Robo0_0_Val01.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Robo0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_0_Val01.TabIndex = 77
        Me.PicSt2_Robo0_0_Val01.TabStop = False
        Me.PicSt2_Robo0_0_Val01.Visible = False
        '
        'PicSt2_Robo0_2_Val00
        '
        Me.PicSt2_Robo0_2_Val00.Location = New System.Drawing.Point(656, 56)
        Me.PicSt2_Robo0_2_Val00.Name = "PicSt2_Robo0_2_Val00"
        Me.PicSt2_Robo0_2_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Robo0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_2_Val00.TabIndex = 78
        Me.PicSt2_Robo0_2_Val00.TabStop = False
        Me.PicSt2_Robo0_2_Val00.Visible = False
        '
        'PicSt2_Sfs1_0_Op0_0
        '
        Me.PicSt2_Sfs1_0_Op0_0.Location = New System.Drawing.Point(680, 56)
        Me.PicSt2_Sfs1_0_Op0_0.Name = "PicSt2_Sfs1_0_Op0_0"
        Me.PicSt2_Sfs1_0_Op0_0.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_0_Op0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0_Op0_0.TabIndex = 79
        Me.PicSt2_Sfs1_0_Op0_0.TabStop = False
        Me.PicSt2_Sfs1_0_Op0_0.Visible = False
        '
        'PicSt2_Sfs1_0_Op0_1
        '
        Me.PicSt2_Sfs1_0_Op0_1.Location = New System.Drawing.Point(703, 56)
        Me.PicSt2_Sfs1_0_Op0_1.Name = "PicSt2_Sfs1_0_Op0_1"
        Me.PicSt2_Sfs1_0_Op0_1.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs1_0_Op0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0_Op0_1.TabIndex = 80
        Me.PicSt2_Sfs1_0_Op0_1.TabStop = False
        Me.PicSt2_Sfs1_0_Op0_1.Visible = False
        '
        'PicSt2_Sfs1_0_Op0_0_Bkf00
        '
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00.Location = New System.Drawing.Point(725, 56)
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00.Name = "PicSt2_Sfs1_0_Op0_0_Bkf00"
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00.TabIndex = 81
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00.TabStop = False
        Me.PicSt2_Sfs1_0_Op0_0_Bkf00.Visible = False
        '
        'PicSt2_Sfs1_0
        '
        Me.PicSt2_Sfs1_0.Location = New System.Drawing.Point(747, 56)
        Me.PicSt2_Sfs1_0.Name = "PicSt2_Sfs1_0"
        Me.PicSt2_Sfs1_0.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0.TabIndex = 82
        Me.PicSt2_Sfs1_0.TabStop = False
        Me.PicSt2_Sfs1_0.Visible = False
        '
        'PicSt2_Sfs1_1
        '
        Me.PicSt2_Sfs1_1.Location = New System.Drawing.Point(769, 56)
        Me.PicSt2_Sfs1_1.Name = "PicSt2_Sfs1_1"
        Me.PicSt2_Sfs1_1.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_1.TabIndex = 83
        Me.PicSt2_Sfs1_1.TabStop = False
        Me.PicSt2_Sfs1_1.Visible = False
        '
        'PicSt2_Sfs1_2
        '
        Me.PicSt2_Sfs1_2.Location = New System.Drawing.Point(792, 56)
        Me.PicSt2_Sfs1_2.Name = "PicSt2_Sfs1_2"
        Me.PicSt2_Sfs1_2.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_2.TabIndex = 84
        Me.PicSt2_Sfs1_2.TabStop = False
        Me.PicSt2_Sfs1_2.Visible = False
        '
        'PicSt2_Sfs1_3
        '
        Me.PicSt2_Sfs1_3.Location = New System.Drawing.Point(815, 56)
        Me.PicSt2_Sfs1_3.Name = "PicSt2_Sfs1_3"
        Me.PicSt2_Sfs1_3.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs1_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_3.TabIndex = 85
        Me.PicSt2_Sfs1_3.TabStop = False
        Me.PicSt2_Sfs1_3.Visible = False
        '
        'PicSt2_Sfs1_4
        '
        Me.PicSt2_Sfs1_4.Location = New System.Drawing.Point(839, 56)
        Me.PicSt2_Sfs1_4.Name = "PicSt2_Sfs1_4"
        Me.PicSt2_Sfs1_4.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs1_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_4.TabIndex = 86
        Me.PicSt2_Sfs1_4.TabStop = False
        Me.PicSt2_Sfs1_4.Visible = False
        '
        'PicSt2_Sfs1_5
        '
        Me.PicSt2_Sfs1_5.Location = New System.Drawing.Point(864, 56)
        Me.PicSt2_Sfs1_5.Name = "PicSt2_Sfs1_5"
        Me.PicSt2_Sfs1_5.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs1_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_5.TabIndex = 87
        Me.PicSt2_Sfs1_5.TabStop = False
        Me.PicSt2_Sfs1_5.Visible = False
        '
        'PicSt2_Sfs1_6
        '
        Me.PicSt2_Sfs1_6.Location = New System.Drawing.Point(886, 56)
        Me.PicSt2_Sfs1_6.Name = "PicSt2_Sfs1_6"
        Me.PicSt2_Sfs1_6.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_6.TabIndex = 88
        Me.PicSt2_Sfs1_6.TabStop = False
        Me.PicSt2_Sfs1_6.Visible = False
        '
        'PicSt2_Sfs1_7
        '
        Me.PicSt2_Sfs1_7.Location = New System.Drawing.Point(909, 56)
        Me.PicSt2_Sfs1_7.Name = "PicSt2_Sfs1_7"
        Me.PicSt2_Sfs1_7.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs1_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_7.TabIndex = 89
        Me.PicSt2_Sfs1_7.TabStop = False
        Me.PicSt2_Sfs1_7.Visible = False
        '
        'PicSt2_Sfs1_8
        '
        Me.PicSt2_Sfs1_8.Location = New System.Drawing.Point(931, 56)
        Me.PicSt2_Sfs1_8.Name = "PicSt2_Sfs1_8"
        Me.PicSt2_Sfs1_8.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_8.TabIndex = 90
        Me.PicSt2_Sfs1_8.TabStop = False
        Me.PicSt2_Sfs1_8.Visible = False
        '
        'PicSt2_Sfs1_9
        '
        Me.PicSt2_Sfs1_9.Location = New System.Drawing.Point(954, 56)
        Me.PicSt2_Sfs1_9.Name = "PicSt2_Sfs1_9"
        Me.PicSt2_Sfs1_9.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_9.TabIndex = 91
        Me.PicSt2_Sfs1_9.TabStop = False
        Me.PicSt2_Sfs1_9.Visible = False
        '
        'PicSt2_Sfs1_10
        '
        Me.PicSt2_Sfs1_10.Location = New System.Drawing.Point(977, 56)
        Me.PicSt2_Sfs1_10.Name = "PicSt2_Sfs1_10"
        Me.PicSt2_Sfs1_10.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_10.TabIndex = 92
        Me.PicSt2_Sfs1_10.TabStop = False
        Me.PicSt2_Sfs1_10.Visible = False
        '
        'PicSt2_Sfs1_11
        '
        Me.PicSt2_Sfs1_11.Location = New System.Drawing.Point(1000, 56)
        Me.PicSt2_Sfs1_11.Name = "PicSt2_Sfs1_11"
        Me.PicSt2_Sfs1_11.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs1_11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_11.TabIndex = 93
        Me.PicSt2_Sfs1_11.TabStop = False
        Me.PicSt2_Sfs1_11.Visible = False
        '
        'PicSt2_Sfs1_1_Bkf00
        '
        Me.PicSt2_Sfs1_1_Bkf00.Location = New System.Drawing.Point(1022, 56)
        Me.PicSt2_Sfs1_1_Bkf00.Name = "PicSt2_Sfs1_1_Bkf00"
        Me.PicSt2_Sfs1_1_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_1_Bkf00.TabIndex = 94
        Me.PicSt2_Sfs1_1_Bkf00.TabStop = False
        Me.PicSt2_Sfs1_1_Bkf00.Visible = False
        '
        'PicSt2_Sfs1_0_Op0_1_Val00
        '
        Me.PicSt2_Sfs1_0_Op0_1_Val00.Location = New System.Drawing.Point(1045, 56)
        Me.PicSt2_Sfs1_0_Op0_1_Val00.Name = "PicSt2_Sfs1_0_Op0_1_Val00"
        Me.PicSt2_Sfs1_0_Op0_1_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_0_Op0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0_Op0_1_Val00.TabIndex = 95
        Me.PicSt2_Sfs1_0_Op0_1_Val00.TabStop = False
        Me.PicSt2_Sfs1_0_Op0_1_Val00.Visible = False
        '
        'PicSt2_Sfs1_10_Val00
        '
        Me.PicSt2_Sfs1_10_Val00.Location = New System.Drawing.Point(1068, 56)
        Me.PicSt2_Sfs1_10_Val00.Name = "PicSt2_Sfs1_10_Val00"
        Me.PicSt2_Sfs1_10_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs1_10_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_10_Val00.TabIndex = 96
        Me.PicSt2_Sfs1_10_Val00.TabStop = False
        Me.PicSt2_Sfs1_10_Val00.Visible = False
        '
        'PicSt2_Sfs1_5_Val00
        '
        Me.PicSt2_Sfs1_5_Val00.Location = New System.Drawing.Point(1090, 56)
        Me.PicSt2_Sfs1_5_Val00.Name = "PicSt2_Sfs1_5_Val00"
        Me.PicSt2_Sfs1_5_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs1_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_5_Val00.TabIndex = 97
        Me.PicSt2_Sfs1_5_Val00.TabStop = False
        Me.PicSt2_Sfs1_5_Val00.Visible = False
        '
        'PicSt2_Sfs1_6_Val00
        '
        Me.PicSt2_Sfs1_6_Val00.Location = New System.Drawing.Point(1114, 56)
        Me.PicSt2_Sfs1_6_Val00.Name = "PicSt2_Sfs1_6_Val00"
        Me.PicSt2_Sfs1_6_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_6_Val00.TabIndex = 98
        Me.PicSt2_Sfs1_6_Val00.TabStop = False
        Me.PicSt2_Sfs1_6_Val00.Visible = False
        '
        'PicSt2_Sfs1_9_Val00
        '
        Me.PicSt2_Sfs1_9_Val00.Location = New System.Drawing.Point(1137, 56)
        Me.PicSt2_Sfs1_9_Val00.Name = "PicSt2_Sfs1_9_Val00"
        Me.PicSt2_Sfs1_9_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_9_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_9_Val00.TabIndex = 99
        Me.PicSt2_Sfs1_9_Val00.TabStop = False
        Me.PicSt2_Sfs1_9_Val00.Visible = False
        '
        'PicSt2_Sfs1_0_Op0_0_Val00
        '
        Me.PicSt2_Sfs1_0_Op0_0_Val00.Location = New System.Drawing.Point(0, 79)
        Me.PicSt2_Sfs1_0_Op0_0_Val00.Name = "PicSt2_Sfs1_0_Op0_0_Val00"
        Me.PicSt2_Sfs1_0_Op0_0_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs1_0_Op0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0_Op0_0_Val00.TabIndex = 100
        Me.PicSt2_Sfs1_0_Op0_0_Val00.TabStop = False
        Me.PicSt2_Sfs1_0_Op0_0_Val00.Visible = False
        '
        'PicSt2_Sfs1_11_Val00
        '
        Me.PicSt2_Sfs1_11_Val00.Location = New System.Drawing.Point(24, 79)
        Me.PicSt2_Sfs1_11_Val00.Name = "PicSt2_Sfs1_11_Val00"
        Me.PicSt2_Sfs1_11_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_11_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_11_Val00.TabIndex = 101
        Me.PicSt2_Sfs1_11_Val00.TabStop = False
        Me.PicSt2_Sfs1_11_Val00.Visible = False
        '
        'PicSt2_Sfs1_5_Val01
        '
        Me.PicSt2_Sfs1_5_Val01.Location = New System.Drawing.Point(47, 79)
        Me.PicSt2_Sfs1_5_Val01.Name = "PicSt2_Sfs1_5_Val01"
        Me.PicSt2_Sfs1_5_Val01.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs1_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_5_Val01.TabIndex = 102
        Me.PicSt2_Sfs1_5_Val01.TabStop = False
        Me.PicSt2_Sfs1_5_Val01.Visible = False
        '
        'PicSt2_Sfs1_0_Op0_0_Val01
        '
        Me.PicSt2_Sfs1_0_Op0_0_Val01.Location = New System.Drawing.Point(70, 79)
        Me.PicSt2_Sfs1_0_Op0_0_Val01.Name = "PicSt2_Sfs1_0_Op0_0_Val01"
        Me.PicSt2_Sfs1_0_Op0_0_Val01.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs1_0_Op0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs1_0_Op0_0_Val01.TabIndex = 103
        Me.PicSt2_Sfs1_0_Op0_0_Val01.TabStop = False
        Me.PicSt2_Sfs1_0_Op0_0_Val01.Visible = False
        '
        'PicSt2_Sfs4_0
        '
        Me.PicSt2_Sfs4_0.Location = New System.Drawing.Point(94, 79)
        Me.PicSt2_Sfs4_0.Name = "PicSt2_Sfs4_0"
        Me.PicSt2_Sfs4_0.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs4_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_0.TabIndex = 104
        Me.PicSt2_Sfs4_0.TabStop = False
        Me.PicSt2_Sfs4_0.Visible = False
        '
        'PicSt2_Sfs4_1
        '
        Me.PicSt2_Sfs4_1.Location = New System.Drawing.Point(119, 79)
        Me.PicSt2_Sfs4_1.Name = "PicSt2_Sfs4_1"
        Me.PicSt2_Sfs4_1.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs4_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_1.TabIndex = 105
        Me.PicSt2_Sfs4_1.TabStop = False
        Me.PicSt2_Sfs4_1.Visible = False
        '
        'PicSt2_Sfs4_2
        '
        Me.PicSt2_Sfs4_2.Location = New System.Drawing.Point(144, 79)
        Me.PicSt2_Sfs4_2.Name = "PicSt2_Sfs4_2"
        Me.PicSt2_Sfs4_2.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs4_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_2.TabIndex = 106
        Me.PicSt2_Sfs4_2.TabStop = False
        Me.PicSt2_Sfs4_2.Visible = False
        '
        'PicSt2_Sfs4_3
        '
        Me.PicSt2_Sfs4_3.Location = New System.Drawing.Point(168, 79)
        Me.PicSt2_Sfs4_3.Name = "PicSt2_Sfs4_3"
        Me.PicSt2_Sfs4_3.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs4_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_3.TabIndex = 107
        Me.PicSt2_Sfs4_3.TabStop = False
        Me.PicSt2_Sfs4_3.Visible = False
        '
        'PicSt2_Sfs4_4
        '
        Me.PicSt2_Sfs4_4.Location = New System.Drawing.Point(192, 79)
        Me.PicSt2_Sfs4_4.Name = "PicSt2_Sfs4_4"
        Me.PicSt2_Sfs4_4.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs4_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_4.TabIndex = 108
        Me.PicSt2_Sfs4_4.TabStop = False
        Me.PicSt2_Sfs4_4.Visible = False
        '
        'PicSt2_Sfs4_5
        '
        Me.PicSt2_Sfs4_5.Location = New System.Drawing.Point(215, 79)
        Me.PicSt2_Sfs4_5.Name = "PicSt2_Sfs4_5"
        Me.PicSt2_Sfs4_5.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs4_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_5.TabIndex = 109
        Me.PicSt2_Sfs4_5.TabStop = False
        Me.PicSt2_Sfs4_5.Visible = False
        '
        'PicSt2_Sfs4_6
        '
        Me.PicSt2_Sfs4_6.Location = New System.Drawing.Point(238, 79)
        Me.PicSt2_Sfs4_6.Name = "PicSt2_Sfs4_6"
        Me.PicSt2_Sfs4_6.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs4_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_6.TabIndex = 110
        Me.PicSt2_Sfs4_6.TabStop = False
        Me.PicSt2_Sfs4_6.Visible = False
        '
        'PicSt2_Sfs4_7
        '
        Me.PicSt2_Sfs4_7.Location = New System.Drawing.Point(261, 79)
        Me.PicSt2_Sfs4_7.Name = "PicSt2_Sfs4_7"
        Me.PicSt2_Sfs4_7.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs4_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_7.TabIndex = 111
        Me.PicSt2_Sfs4_7.TabStop = False
        Me.PicSt2_Sfs4_7.Visible = False
        '
        'PicSt2_Sfs4_6_Bkf00
        '
        Me.PicSt2_Sfs4_6_Bkf00.Location = New System.Drawing.Point(284, 79)
        Me.PicSt2_Sfs4_6_Bkf00.Name = "PicSt2_Sfs4_6_Bkf00"
        Me.PicSt2_Sfs4_6_Bkf00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs4_6_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_6_Bkf00.TabIndex = 112
        Me.PicSt2_Sfs4_6_Bkf00.TabStop = False
        Me.PicSt2_Sfs4_6_Bkf00.Visible = False
        '
        'PicSt2_Sfs4_7_Bkf00
        '
        Me.PicSt2_Sfs4_7_Bkf00.Location = New System.Drawing.Point(306, 79)
        Me.PicSt2_Sfs4_7_Bkf00.Name = "PicSt2_Sfs4_7_Bkf00"
        Me.PicSt2_Sfs4_7_Bkf00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs4_7_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_7_Bkf00.TabIndex = 113
        Me.PicSt2_Sfs4_7_Bkf00.TabStop = False
        Me.PicSt2_Sfs4_7_Bkf00.Visible = False
        '
        'PicSt2_Sfs4_5_Val00
        '
        Me.PicSt2_Sfs4_5_Val00.Location = New System.Drawing.Point(330, 79)
        Me.PicSt2_Sfs4_5_Val00.Name = "PicSt2_Sfs4_5_Val00"
        Me.PicSt2_Sfs4_5_Val00.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs4_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_5_Val00.TabIndex = 114
        Me.PicSt2_Sfs4_5_Val00.TabStop = False
        Me.PicSt2_Sfs4_5_Val00.Visible = False
        '
        'PicSt2_Sfs4_7_Val00
        '
        Me.PicSt2_Sfs4_7_Val00.Location = New System.Drawing.Point(355, 79)
        Me.PicSt2_Sfs4_7_Val00.Name = "PicSt2_Sfs4_7_Val00"
        Me.PicSt2_Sfs4_7_Val00.Size = New System.Drawing.Size(20, 17)
        Me.PicSt2_Sfs4_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs4_7_Val00.TabIndex = 115
        Me.PicSt2_Sfs4_7_Val00.TabStop = False
        Me.PicSt2_Sfs4_7_Val00.Visible = False
        '
        'PicSt2_Robo0_2_Val01
        '
        Me.PicSt2_Robo0_2_Val01.Location = New System.Drawing.Point(381, 79)
        Me.PicSt2_Robo0_2_Val01.Name = "PicSt2_Robo0_2_Val01"
        Me.PicSt2_Robo0_2_Val01.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Robo0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Robo0_2_Val01.TabIndex = 116
        Me.PicSt2_Robo0_2_Val01.TabStop = False
        Me.PicSt2_Robo0_2_Val01.Visible = False
        '
        'PicSt2_Sfs2_0_Op0_0
        '
        Me.PicSt2_Sfs2_0_Op0_0.Location = New System.Drawing.Point(406, 79)
        Me.PicSt2_Sfs2_0_Op0_0.Name = "PicSt2_Sfs2_0_Op0_0"
        Me.PicSt2_Sfs2_0_Op0_0.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs2_0_Op0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_0_Op0_0.TabIndex = 117
        Me.PicSt2_Sfs2_0_Op0_0.TabStop = False
        Me.PicSt2_Sfs2_0_Op0_0.Visible = False
        '
        'PicSt2_Sfs2_1_Op0_0
        '
        Me.PicSt2_Sfs2_1_Op0_0.Location = New System.Drawing.Point(430, 79)
        Me.PicSt2_Sfs2_1_Op0_0.Name = "PicSt2_Sfs2_1_Op0_0"
        Me.PicSt2_Sfs2_1_Op0_0.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs2_1_Op0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_1_Op0_0.TabIndex = 118
        Me.PicSt2_Sfs2_1_Op0_0.TabStop = False
        Me.PicSt2_Sfs2_1_Op0_0.Visible = False
        '
        'PicSt2_Sfs2_2_Op0_0
        '
        Me.PicSt2_Sfs2_2_Op0_0.Location = New System.Drawing.Point(454, 79)
        Me.PicSt2_Sfs2_2_Op0_0.Name = "PicSt2_Sfs2_2_Op0_0"
        Me.PicSt2_Sfs2_2_Op0_0.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs2_2_Op0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_2_Op0_0.TabIndex = 119
        Me.PicSt2_Sfs2_2_Op0_0.TabStop = False
        Me.PicSt2_Sfs2_2_Op0_0.Visible = False
        '
        'PicSt2_Sfs2_0_Op0_0_Bkf00
        '
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00.Location = New System.Drawing.Point(479, 79)
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00.Name = "PicSt2_Sfs2_0_Op0_0_Bkf00"
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00.TabIndex = 120
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00.TabStop = False
        Me.PicSt2_Sfs2_0_Op0_0_Bkf00.Visible = False
        '
        'PicSt2_Sfs2_0_Op1_0
        '
        Me.PicSt2_Sfs2_0_Op1_0.Location = New System.Drawing.Point(502, 79)
        Me.PicSt2_Sfs2_0_Op1_0.Name = "PicSt2_Sfs2_0_Op1_0"
        Me.PicSt2_Sfs2_0_Op1_0.Size = New System.Drawing.Size(15, 17)
        Me.PicSt2_Sfs2_0_Op1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_0_Op1_0.TabIndex = 121
        Me.PicSt2_Sfs2_0_Op1_0.TabStop = False
        Me.PicSt2_Sfs2_0_Op1_0.Visible = False
        '
        'PicSt2_Sfs2_1_Op1_0
        '
        Me.PicSt2_Sfs2_1_Op1_0.Location = New System.Drawing.Point(523, 79)
        Me.PicSt2_Sfs2_1_Op1_0.Name = "PicSt2_Sfs2_1_Op1_0"
        Me.PicSt2_Sfs2_1_Op1_0.Size = New System.Drawing.Size(15, 17)
        Me.PicSt2_Sfs2_1_Op1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_1_Op1_0.TabIndex = 122
        Me.PicSt2_Sfs2_1_Op1_0.TabStop = False
        Me.PicSt2_Sfs2_1_Op1_0.Visible = False
        '
        'PicSt2_Sfs2_0_Op1_0_Bkf00
        '
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00.Location = New System.Drawing.Point(544, 79)
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00.Name = "PicSt2_Sfs2_0_Op1_0_Bkf00"
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00.TabIndex = 123
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00.TabStop = False
        Me.PicSt2_Sfs2_0_Op1_0_Bkf00.Visible = False
        '
        'PicSt2_Sfs2_0
        '
        Me.PicSt2_Sfs2_0.Location = New System.Drawing.Point(566, 79)
        Me.PicSt2_Sfs2_0.Name = "PicSt2_Sfs2_0"
        Me.PicSt2_Sfs2_0.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_0.TabIndex = 124
        Me.PicSt2_Sfs2_0.TabStop = False
        Me.PicSt2_Sfs2_0.Visible = False
        '
        'PicSt2_Sfs2_1
        '
        Me.PicSt2_Sfs2_1.Location = New System.Drawing.Point(588, 79)
        Me.PicSt2_Sfs2_1.Name = "PicSt2_Sfs2_1"
        Me.PicSt2_Sfs2_1.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_1.TabIndex = 125
        Me.PicSt2_Sfs2_1.TabStop = False
        Me.PicSt2_Sfs2_1.Visible = False
        '
        'PicSt2_Sfs2_2
        '
        Me.PicSt2_Sfs2_2.Location = New System.Drawing.Point(611, 79)
        Me.PicSt2_Sfs2_2.Name = "PicSt2_Sfs2_2"
        Me.PicSt2_Sfs2_2.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_2.TabIndex = 126
        Me.PicSt2_Sfs2_2.TabStop = False
        Me.PicSt2_Sfs2_2.Visible = False
        '
        'PicSt2_Sfs2_3
        '
        Me.PicSt2_Sfs2_3.Location = New System.Drawing.Point(633, 79)
        Me.PicSt2_Sfs2_3.Name = "PicSt2_Sfs2_3"
        Me.PicSt2_Sfs2_3.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_3.TabIndex = 127
        Me.PicSt2_Sfs2_3.TabStop = False
        Me.PicSt2_Sfs2_3.Visible = False
        '
        'PicSt2_Sfs2_4
        '
        Me.PicSt2_Sfs2_4.Location = New System.Drawing.Point(656, 79)
        Me.PicSt2_Sfs2_4.Name = "PicSt2_Sfs2_4"
        Me.PicSt2_Sfs2_4.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_4.TabIndex = 128
        Me.PicSt2_Sfs2_4.TabStop = False
        Me.PicSt2_Sfs2_4.Visible = False
        '
        'PicSt2_Sfs2_5
        '
        Me.PicSt2_Sfs2_5.Location = New System.Drawing.Point(680, 79)
        Me.PicSt2_Sfs2_5.Name = "PicSt2_Sfs2_5"
        Me.PicSt2_Sfs2_5.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_5.TabIndex = 129
        Me.PicSt2_Sfs2_5.TabStop = False
        Me.PicSt2_Sfs2_5.Visible = False
        '
        'PicSt2_Sfs2_6
        '
        Me.PicSt2_Sfs2_6.Location = New System.Drawing.Point(703, 79)
        Me.PicSt2_Sfs2_6.Name = "PicSt2_Sfs2_6"
        Me.PicSt2_Sfs2_6.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_6.TabIndex = 130
        Me.PicSt2_Sfs2_6.TabStop = False
        Me.PicSt2_Sfs2_6.Visible = False
        '
        'PicSt2_Sfs2_7
        '
        Me.PicSt2_Sfs2_7.Location = New System.Drawing.Point(725, 79)
        Me.PicSt2_Sfs2_7.Name = "PicSt2_Sfs2_7"
        Me.PicSt2_Sfs2_7.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_7.TabIndex = 131
        Me.PicSt2_Sfs2_7.TabStop = False
        Me.PicSt2_Sfs2_7.Visible = False
        '
        'PicSt2_Sfs2_8
        '
        Me.PicSt2_Sfs2_8.Location = New System.Drawing.Point(747, 79)
        Me.PicSt2_Sfs2_8.Name = "PicSt2_Sfs2_8"
        Me.PicSt2_Sfs2_8.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_8.TabIndex = 132
        Me.PicSt2_Sfs2_8.TabStop = False
        Me.PicSt2_Sfs2_8.Visible = False
        '
        'PicSt2_Sfs2_9
        '
        Me.PicSt2_Sfs2_9.Location = New System.Drawing.Point(769, 79)
        Me.PicSt2_Sfs2_9.Name = "PicSt2_Sfs2_9"
        Me.PicSt2_Sfs2_9.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_9.TabIndex = 133
        Me.PicSt2_Sfs2_9.TabStop = False
        Me.PicSt2_Sfs2_9.Visible = False
        '
        'PicSt2_Sfs2_2_Op0_0_Val00
        '
        Me.PicSt2_Sfs2_2_Op0_0_Val00.Location = New System.Drawing.Point(792, 79)
        Me.PicSt2_Sfs2_2_Op0_0_Val00.Name = "PicSt2_Sfs2_2_Op0_0_Val00"
        Me.PicSt2_Sfs2_2_Op0_0_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_2_Op0_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_2_Op0_0_Val00.TabIndex = 134
        Me.PicSt2_Sfs2_2_Op0_0_Val00.TabStop = False
        Me.PicSt2_Sfs2_2_Op0_0_Val00.Visible = False
        '
        'PicSt2_Sfs2_1_Op1_0_Val00
        '
        Me.PicSt2_Sfs2_1_Op1_0_Val00.Location = New System.Drawing.Point(815, 79)
        Me.PicSt2_Sfs2_1_Op1_0_Val00.Name = "PicSt2_Sfs2_1_Op1_0_Val00"
        Me.PicSt2_Sfs2_1_Op1_0_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt2_Sfs2_1_Op1_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_1_Op1_0_Val00.TabIndex = 135
        Me.PicSt2_Sfs2_1_Op1_0_Val00.TabStop = False
        Me.PicSt2_Sfs2_1_Op1_0_Val00.Visible = False
        '
        'PicSt2_Sfs2_2_Op0_0_Val01
        '
        Me.PicSt2_Sfs2_2_Op0_0_Val01.Location = New System.Drawing.Point(839, 79)
        Me.PicSt2_Sfs2_2_Op0_0_Val01.Name = "PicSt2_Sfs2_2_Op0_0_Val01"
        Me.PicSt2_Sfs2_2_Op0_0_Val01.Size = New System.Drawing.Size(19, 17)
        Me.PicSt2_Sfs2_2_Op0_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_2_Op0_0_Val01.TabIndex = 136
        Me.PicSt2_Sfs2_2_Op0_0_Val01.TabStop = False
        Me.PicSt2_Sfs2_2_Op0_0_Val01.Visible = False
        '
        'PicSt2_Sfs2_1_Bkf00
        '
        Me.PicSt2_Sfs2_1_Bkf00.Location = New System.Drawing.Point(864, 79)
        Me.PicSt2_Sfs2_1_Bkf00.Name = "PicSt2_Sfs2_1_Bkf00"
        Me.PicSt2_Sfs2_1_Bkf00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_1_Bkf00.TabIndex = 137
        Me.PicSt2_Sfs2_1_Bkf00.TabStop = False
        Me.PicSt2_Sfs2_1_Bkf00.Visible = False
        '
        'PicSt2_Sfs2_8_Val00
        '
        Me.PicSt2_Sfs2_8_Val00.Location = New System.Drawing.Point(886, 79)
        Me.PicSt2_Sfs2_8_Val00.Name = "PicSt2_Sfs2_8_Val00"
        Me.PicSt2_Sfs2_8_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_8_Val00.TabIndex = 138
        Me.PicSt2_Sfs2_8_Val00.TabStop = False
        Me.PicSt2_Sfs2_8_Val00.Visible = False
        '
        'PicSt2_Sfs2_5_Val00
        '
        Me.PicSt2_Sfs2_5_Val00.Location = New System.Drawing.Point(909, 79)
        Me.PicSt2_Sfs2_5_Val00.Name = "PicSt2_Sfs2_5_Val00"
        Me.PicSt2_Sfs2_5_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt2_Sfs2_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_5_Val00.TabIndex = 139
        Me.PicSt2_Sfs2_5_Val00.TabStop = False
        Me.PicSt2_Sfs2_5_Val00.Visible = False
        '
        'PicSt2_Sfs2_4_Val00
        '
        Me.PicSt2_Sfs2_4_Val00.Location = New System.Drawing.Point(931, 79)
        Me.PicSt2_Sfs2_4_Val00.Name = "PicSt2_Sfs2_4_Val00"
        Me.PicSt2_Sfs2_4_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_4_Val00.TabIndex = 140
        Me.PicSt2_Sfs2_4_Val00.TabStop = False
        Me.PicSt2_Sfs2_4_Val00.Visible = False
        '
        'PicSt2_Sfs2_0_Val00
        '
        Me.PicSt2_Sfs2_0_Val00.Location = New System.Drawing.Point(954, 79)
        Me.PicSt2_Sfs2_0_Val00.Name = "PicSt2_Sfs2_0_Val00"
        Me.PicSt2_Sfs2_0_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_0_Val00.TabIndex = 141
        Me.PicSt2_Sfs2_0_Val00.TabStop = False
        Me.PicSt2_Sfs2_0_Val00.Visible = False
        '
        'PicSt2_Sfs2_3_Val00
        '
        Me.PicSt2_Sfs2_3_Val00.Location = New System.Drawing.Point(977, 79)
        Me.PicSt2_Sfs2_3_Val00.Name = "PicSt2_Sfs2_3_Val00"
        Me.PicSt2_Sfs2_3_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt2_Sfs2_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt2_Sfs2_3_Val00.TabIndex = 142
        Me.PicSt2_Sfs2_3_Val00.TabStop = False
        Me.PicSt2_Sfs2_3_Val00.Visible = False
        '
        'PicSt2_Sfs2_1_Val00
        '
        Me.PicSt2_Sfs2_1_Val00.Location = New System.Drawing.Point(1000, 79)
        Me.PicSt2_Sfs2_1_Val00.Name = "PicSt2_Sfs2_1_Val00"
        Me.PicSt2_Sfs2_1_Val00.Size = New System.Drawing.Size(16, 17)
    End Sub

End Class
