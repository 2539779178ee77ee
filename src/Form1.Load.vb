' Fills the form's image controls with bitmaps read from PNG files when the form first loads, then
' attaches the form's context menu and switches on Timer1. All of it happens in one Load handler
' that runs straight down, one Image.FromFile call per control, grouped by comments into title,
' selection, background, player, enemy, stage, boss, text and ending art. Every path is relative,
' so it is resolved against the process's current working directory, which is not always the
' executable's folder. Nothing catches errors, so one missing or unreadable file stops the handler
' at that line. The controls after it stay without images, and the menu and timer are never set.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs when the form raises Load, before it is first shown. Image.FromFile decodes the whole
    ''' file into memory and keeps that file open for as long as the returned Image lives. Nothing
    ''' here disposes these images, so each file stays locked while its control holds it. FromFile
    ''' throws FileNotFoundException for a missing path and OutOfMemoryException for a file it
    ''' cannot decode as an image. Each assignment is independent, so the order of the lines matters
    ''' only for which controls end up empty when a load fails.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Title art, four frames numbered 00 to 03. In most lines the control name repeats the
        ' file name with a Pic prefix. To swap a picture, change only the path string. To add one,
        ' you need a matching control member as well as a new line here.
        PicTitleCg00.Image = Image.FromFile("images/TitleCg00_St2.png")
        PicTitleCg01.Image = Image.FromFile("images/TitleCg01_St2.png")
        PicTitleCg02.Image = Image.FromFile("images/TitleCG02_St2.png")
        PicTitleCg03.Image = Image.FromFile("images/TitleCG03_St2.png")
        'セレクト IMAGE　FORM1_LOADに記
        PicJikiSelect1_0.Image = Image.FromFile("images/JikiSelect1_0.png")
        ' Selection images use indexes 0 to 2, and the path format is the same as for index 0 on
        ' the line above.
        PicJikiSelect1_1.Image = Image.FromFile("images/JikiSelect1_1.png")
        PicJikiSelect1_2.Image = Image.FromFile("images/JikiSelect1_2.png")
        'Back 
        PicBack2_0_0.Image = Image.FromFile("images/Back2_0_0.png")
        ' Backgrounds for the numbers 2, 3 and 4, each at the _0_0 position.
        PicBack3_0_0.Image = Image.FromFile("images/Back3_0_0.png")
        PicBack4_0_0.Image = Image.FromFile("images/Back4_0_0.png")
        '基地用 IMAGE 
        PicBack2_0_0_Bou00.Image = Image.FromFile("images/Back2_0_0_Bou00.png")
        ' Two numbered sets, 00 and 01, for the Back2_0_0 background, each with Bou, Wu and Wd
        ' images. That gives six loads counting the line above.
        PicBack2_0_0_Wu00.Image = Image.FromFile("images/Back2_0_0_Wu00.png")
        PicBack2_0_0_Wd00.Image = Image.FromFile("images/Back2_0_0_Wd00.png")
        PicBack2_0_0_Bou01.Image = Image.FromFile("images/Back2_0_0_Bou01.png")
        PicBack2_0_0_Wu01.Image = Image.FromFile("images/Back2_0_0_Wu01.png")
        PicBack2_0_0_Wd01.Image = Image.FromFile("images/Back2_0_0_Wd01.png")
        'JIKI IMAGE
        PicJiki01.Image = Image.FromFile("images/Jiki01.png")
        ' Three player images, numbered 01 to 03. The t-suffixed set and the Bkf01 set below use
        ' the same numbering.
        PicJiki02.Image = Image.FromFile("images/Jiki02.png")
        PicJiki03.Image = Image.FromFile("images/Jiki03.png")
        '自枠 IMAGE
        PicJiki01t.Image = Image.FromFile("images/Jiki01t.png")
        PicJiki02t.Image = Image.FromFile("images/Jiki02t.png")
        PicJiki03t.Image = Image.FromFile("images/Jiki03t.png")
        'jiki bakudan
        PicJiki01_Bkf01.Image = Image.FromFile("images/Jiki01_Bkf01.png")
        ' Bkf01 images for players 02 and 03. The player 01 image loads on the line above.
        PicJiki02_Bkf01.Image = Image.FromFile("images/Jiki02_Bkf01.png")
        PicJiki03_Bkf01.Image = Image.FromFile("images/Jiki03_Bkf01.png")
        ' From here to the Shot3_7 pair, shots follow a grid: three player prefixes times shots 1
        ' to 7, each shot with an Stf00 companion, for 42 loads in total. The control names carry
        ' a PicJiki0N_ prefix that the file names do not have, so search by the Shot part when you
        ' match a file to its control.
        PicJiki01_Shot1_1.Image = Image.FromFile("images/Shot1_1.png")
        PicJiki01_Shot1_1_Stf00.Image = Image.FromFile("images/Shot1_1_Stf00.png")
        PicJiki01_Shot1_2.Image = Image.FromFile("images/Shot1_2.png")
        PicJiki01_Shot1_2_Stf00.Image = Image.FromFile("images/Shot1_2_Stf00.png")
        PicJiki01_Shot1_3.Image = Image.FromFile("images/Shot1_3.png")
        PicJiki01_Shot1_3_Stf00.Image = Image.FromFile("images/Shot1_3_Stf00.png")
        PicJiki01_Shot1_4.Image = Image.FromFile("images/Shot1_4.png")
        PicJiki01_Shot1_4_Stf00.Image = Image.FromFile("images/Shot1_4_Stf00.png")
        PicJiki01_Shot1_5.Image = Image.FromFile("images/Shot1_5.png")
        PicJiki01_Shot1_5_Stf00.Image = Image.FromFile("images/Shot1_5_Stf00.png")
        PicJiki01_Shot1_6.Image = Image.FromFile("images/Shot1_6.png")
        PicJiki01_Shot1_6_Stf00.Image = Image.FromFile("images/Shot1_6_Stf00.png")
        PicJiki01_Shot1_7.Image = Image.FromFile("images/Shot1_7.png")
        PicJiki01_Shot1_7_Stf00.Image = Image.FromFile("images/Shot1_7_Stf00.png")
        ' Second player's shots, 2_1 to 2_7, in the same shot and Stf00 pairs as above.
        PicJiki02_Shot2_1.Image = Image.FromFile("images/Shot2_1.png")
        PicJiki02_Shot2_1_Stf00.Image = Image.FromFile("images/Shot2_1_Stf00.png")
        PicJiki02_Shot2_2.Image = Image.FromFile("images/Shot2_2.png")
        PicJiki02_Shot2_2_Stf00.Image = Image.FromFile("images/Shot2_2_Stf00.png")
        PicJiki02_Shot2_3.Image = Image.FromFile("images/Shot2_3.png")
        PicJiki02_Shot2_3_Stf00.Image = Image.FromFile("images/Shot2_3_Stf00.png")
        PicJiki02_Shot2_4.Image = Image.FromFile("images/Shot2_4.png")
        PicJiki02_Shot2_4_Stf00.Image = Image.FromFile("images/Shot2_4_Stf00.png")
        PicJiki02_Shot2_5.Image = Image.FromFile("images/Shot2_5.png")
        PicJiki02_Shot2_5_Stf00.Image = Image.FromFile("images/Shot2_5_Stf00.png")
        PicJiki02_Shot2_6.Image = Image.FromFile("images/Shot2_6.png")
        PicJiki02_Shot2_6_Stf00.Image = Image.FromFile("images/Shot2_6_Stf00.png")
        PicJiki02_Shot2_7.Image = Image.FromFile("images/Shot2_7.png")
        PicJiki02_Shot2_7_Stf00.Image = Image.FromFile("images/Shot2_7_Stf00.png")
        ' Third player's shots, 3_1 to 3_7, in the same pairing.
        PicJiki03_Shot3_1.Image = Image.FromFile("images/Shot3_1.png")
        PicJiki03_Shot3_1_Stf00.Image = Image.FromFile("images/Shot3_1_Stf00.png")
        PicJiki03_Shot3_2.Image = Image.FromFile("images/Shot3_2.png")
        PicJiki03_Shot3_2_Stf00.Image = Image.FromFile("images/Shot3_2_Stf00.png")
        PicJiki03_Shot3_3.Image = Image.FromFile("images/Shot3_3.png")
        PicJiki03_Shot3_3_Stf00.Image = Image.FromFile("images/Shot3_3_Stf00.png")
        PicJiki03_Shot3_4.Image = Image.FromFile("images/Shot3_4.png")
        PicJiki03_Shot3_4_Stf00.Image = Image.FromFile("images/Shot3_4_Stf00.png")
        PicJiki03_Shot3_5.Image = Image.FromFile("images/Shot3_5.png")
        PicJiki03_Shot3_5_Stf00.Image = Image.FromFile("images/Shot3_5_Stf00.png")
        PicJiki03_Shot3_6.Image = Image.FromFile("images/Shot3_6.png")
        PicJiki03_Shot3_6_Stf00.Image = Image.FromFile("images/Shot3_6_Stf00.png")
        PicJiki03_Shot3_7.Image = Image.FromFile("images/Shot3_7.png")
        PicJiki03_Shot3_7_Stf00.Image = Image.FromFile("images/Shot3_7_Stf00.png")
        ' The file names (J01_Bc00 to J03_Bc00) do not repeat the control names
        ' (PicJiki1_N_Bld1_1_1), so a text search for one will not find the other.
        PicJiki1_1_Bld1_1_1.Image = Image.FromFile("images/J01_Bc00.png")
        PicJiki1_2_Bld1_1_1.Image = Image.FromFile("images/J02_Bc00.png")
        PicJiki1_3_Bld1_1_1.Image = Image.FromFile("images/J03_Bc00.png")
        'Zakkobe Red　IMAGE
        PicZak1y.Image = Image.FromFile("images/Zak1y.png")
        ' Zak1y takes eight loads in all: the base image, one Bkf00 image and six Val frames
        ' numbered 00 to 05.
        PicZak1y_Bkf00.Image = Image.FromFile("images/Zak1y_Bkf00.png")
        PicZak1y_Val00.Image = Image.FromFile("images/Zak1y_Val00.png")
        PicZak1y_Val01.Image = Image.FromFile("images/Zak1y_Val01.png")
        PicZak1y_Val02.Image = Image.FromFile("images/Zak1y_Val02.png")
        PicZak1y_Val03.Image = Image.FromFile("images/Zak1y_Val03.png")
        PicZak1y_Val04.Image = Image.FromFile("images/Zak1y_Val04.png")
        PicZak1y_Val05.Image = Image.FromFile("images/Zak1y_Val05.png")
        'kara down  yellow
        PicZak2y.Image = Image.FromFile("images/Zak2y.png")
        ' Zak2y uses the same eight-image layout as Zak1y: base, Bkf00, then Val00 to Val05.
        PicZak2y_Bkf00.Image = Image.FromFile("images/Zak2y_Bkf00.png")
        PicZak2y_Val00.Image = Image.FromFile("images/Zak2y_Val00.png")
        PicZak2y_Val01.Image = Image.FromFile("images/Zak2y_Val01.png")
        PicZak2y_Val02.Image = Image.FromFile("images/Zak2y_Val02.png")
        PicZak2y_Val03.Image = Image.FromFile("images/Zak2y_Val03.png")
        PicZak2y_Val04.Image = Image.FromFile("images/Zak2y_Val04.png")
        PicZak2y_Val05.Image = Image.FromFile("images/Zak2y_Val05.png")
        'Stage 2
        PicSt2_Sfs0_0_Op0_0.Image = Image.FromFile("images/St2_Sfs0_0_Op0_0.png")
        ' Stage 2 images. Each group loads its numbered base images and then extra Bkf or Val
        ' images, but only for the indexes listed. An index with no extra line gets no variant
        ' image.
        PicSt2_Sfs0_0_Op0_0_Bkf00.Image = Image.FromFile("images/St2_Sfs0_0_Op0_0_Bkf00.png")
        PicSt2_Sfs0_0_Op0_0_Val00.Image = Image.FromFile("images/St2_Sfs0_0_Op0_0_Val00.png")
        PicSt2_Sfs0_0_Op0_0_Val01.Image = Image.FromFile("images/St2_Sfs0_0_Op0_0_Val01.png")
        PicSt2_Sfs0_0_Op0_0_Val02.Image = Image.FromFile("images/St2_Sfs0_0_Op0_0_Val02.png")
        ' Sfs0 base images, indexes 0 to 8, nine loads.
        PicSt2_Sfs0_0.Image = Image.FromFile("images/St2_Sfs0_0.png")
        PicSt2_Sfs0_1.Image = Image.FromFile("images/St2_Sfs0_1.png")
        PicSt2_Sfs0_2.Image = Image.FromFile("images/St2_Sfs0_2.png")
        PicSt2_Sfs0_3.Image = Image.FromFile("images/St2_Sfs0_3.png")
        PicSt2_Sfs0_4.Image = Image.FromFile("images/St2_Sfs0_4.png")
        PicSt2_Sfs0_5.Image = Image.FromFile("images/St2_Sfs0_5.png")
        PicSt2_Sfs0_6.Image = Image.FromFile("images/St2_Sfs0_6.png")
        PicSt2_Sfs0_7.Image = Image.FromFile("images/St2_Sfs0_7.png")
        PicSt2_Sfs0_8.Image = Image.FromFile("images/St2_Sfs0_8.png")
        ' Variants exist here for indexes 1, 2, 3, 5, 6, 7 and 8 only. Index 4 has none, and index
        ' 0 has its Op0_0 images above.
        PicSt2_Sfs0_1_Bkf00.Image = Image.FromFile("images/St2_Sfs0_1_Bkf00.png")
        PicSt2_Sfs0_1_Val00.Image = Image.FromFile("images/St2_Sfs0_1_Val00.png")
        PicSt2_Sfs0_2_Val00.Image = Image.FromFile("images/St2_Sfs0_2_Val00.png")
        PicSt2_Sfs0_2_Val01.Image = Image.FromFile("images/St2_Sfs0_2_Val01.png")
        PicSt2_Sfs0_3_Val00.Image = Image.FromFile("images/St2_Sfs0_3_Val00.png")

        PicSt2_Sfs0_5_Val00.Image = Image.FromFile("images/St2_Sfs0_5_Val00.png")

        PicSt2_Sfs0_6_Val00.Image = Image.FromFile("images/St2_Sfs0_6_Val00.png")

        PicSt2_Sfs0_7_Val00.Image = Image.FromFile("images/St2_Sfs0_7_Val00.png")

        PicSt2_Sfs0_8_Val00.Image = Image.FromFile("images/St2_Sfs0_8_Val00.png")
        ' Robo0 base images 0 to 2. The lines after them add one Bkf00 for index 1, Val00 to Val03
        ' for index 0, and Val00 to Val01 for index 2.
        PicSt2_Robo0_0.Image = Image.FromFile("images/St2_Robo0_0.png")
        PicSt2_Robo0_1.Image = Image.FromFile("images/St2_Robo0_1.png")
        PicSt2_Robo0_2.Image = Image.FromFile("images/St2_Robo0_2.png")
        PicSt2_Robo0_1_Bkf00.Image = Image.FromFile("images/St2_Robo0_1_Bkf00.png")
        PicSt2_Robo0_0_Val00.Image = Image.FromFile("images/St2_Robo0_0_Val00.png")
        PicSt2_Robo0_0_Val01.Image = Image.FromFile("images/St2_Robo0_0_Val01.png")
        PicSt2_Robo0_0_Val02.Image = Image.FromFile("images/St2_Robo0_0_Val02.png")
        PicSt2_Robo0_0_Val03.Image = Image.FromFile("images/St2_Robo0_0_Val03.png")
        PicSt2_Robo0_2_Val00.Image = Image.FromFile("images/St2_Robo0_2_Val00.png")
        PicSt2_Robo0_2_Val01.Image = Image.FromFile("images/St2_Robo0_2_Val01.png")
        ' Sfs1 has two Op images, Op0_0 and Op0_1. Only Op0_0 gets a Bkf00 image, and it gets two
        ' Val images where Op0_1 gets one.
        PicSt2_Sfs1_0_Op0_0.Image = Image.FromFile("images/St2_Sfs1_0_Op0_0.png")
        PicSt2_Sfs1_0_Op0_1.Image = Image.FromFile("images/St2_Sfs1_0_Op0_1.png")
        PicSt2_Sfs1_0_Op0_0_Bkf00.Image = Image.FromFile("images/St2_Sfs1_0_Op0_0_Bkf00.png")
        PicSt2_Sfs1_0_Op0_0_Val00.Image = Image.FromFile("images/St2_Sfs1_0_Op0_0_Val00.png")
        PicSt2_Sfs1_0_Op0_0_Val01.Image = Image.FromFile("images/St2_Sfs1_0_Op0_0_Val01.png")
        PicSt2_Sfs1_0_Op0_1_Val00.Image = Image.FromFile("images/St2_Sfs1_0_Op0_1_Val00.png")
        ' Sfs1 base images, indexes 0 to 11, twelve loads.
        PicSt2_Sfs1_0.Image = Image.FromFile("images/St2_Sfs1_0.png")
        PicSt2_Sfs1_1.Image = Image.FromFile("images/St2_Sfs1_1.png")
        PicSt2_Sfs1_2.Image = Image.FromFile("images/St2_Sfs1_2.png")
        PicSt2_Sfs1_3.Image = Image.FromFile("images/St2_Sfs1_3.png")
        PicSt2_Sfs1_4.Image = Image.FromFile("images/St2_Sfs1_4.png")
        PicSt2_Sfs1_5.Image = Image.FromFile("images/St2_Sfs1_5.png")
        PicSt2_Sfs1_6.Image = Image.FromFile("images/St2_Sfs1_6.png")
        PicSt2_Sfs1_7.Image = Image.FromFile("images/St2_Sfs1_7.png")
        PicSt2_Sfs1_8.Image = Image.FromFile("images/St2_Sfs1_8.png")
        PicSt2_Sfs1_9.Image = Image.FromFile("images/St2_Sfs1_9.png")
        PicSt2_Sfs1_10.Image = Image.FromFile("images/St2_Sfs1_10.png")
        PicSt2_Sfs1_11.Image = Image.FromFile("images/St2_Sfs1_11.png")

        ' Sfs1 variants load only for indexes 1, 5, 6, 9, 10 and 11.
        PicSt2_Sfs1_1_Bkf00.Image = Image.FromFile("images/St2_Sfs1_1_Bkf00.png")
        PicSt2_Sfs1_5_Val00.Image = Image.FromFile("images/St2_Sfs1_5_Val00.png")
        PicSt2_Sfs1_5_Val01.Image = Image.FromFile("images/St2_Sfs1_5_Val01.png")
        PicSt2_Sfs1_6_Val00.Image = Image.FromFile("images/St2_Sfs1_6_Val00.png")
        PicSt2_Sfs1_9_Val00.Image = Image.FromFile("images/St2_Sfs1_9_Val00.png")
        PicSt2_Sfs1_10_Val00.Image = Image.FromFile("images/St2_Sfs1_10_Val00.png")
        PicSt2_Sfs1_11_Val00.Image = Image.FromFile("images/St2_Sfs1_11_Val00.png")
        ' Sfs2 Op images are keyed by both the base index and the Op number (Op0_0 or Op1_0). Each
        ' Op group is followed by its own Bkf00 and Val lines.
        PicSt2_Sfs2_0_Op0_0.Image = Image.FromFile("images/St2_Sfs2_0_Op0_0.png")
        PicSt2_Sfs2_1_Op0_0.Image = Image.FromFile("images/St2_Sfs2_1_Op0_0.png")
        PicSt2_Sfs2_2_Op0_0.Image = Image.FromFile("images/St2_Sfs2_2_Op0_0.png")
        PicSt2_Sfs2_0_Op0_0_Bkf00.Image = Image.FromFile("images/St2_Sfs2_0_Op0_0_Bkf00.png")
        PicSt2_Sfs2_2_Op0_0_Val00.Image = Image.FromFile("images/St2_Sfs2_2_Op0_0_Val00.png")
        PicSt2_Sfs2_2_Op0_0_Val01.Image = Image.FromFile("images/St2_Sfs2_2_Op0_0_Val01.png")
        PicSt2_Sfs2_0_Op1_0.Image = Image.FromFile("images/St2_Sfs2_0_Op1_0.png")
        PicSt2_Sfs2_1_Op1_0.Image = Image.FromFile("images/St2_Sfs2_1_Op1_0.png")
        PicSt2_Sfs2_0_Op1_0_Bkf00.Image = Image.FromFile("images/St2_Sfs2_0_Op1_0_Bkf00.png")
        PicSt2_Sfs2_1_Op1_0_Val00.Image = Image.FromFile("images/St2_Sfs2_1_Op1_0_Val00.png")
        ' Sfs2 base images, indexes 0 to 9, ten loads. The variant lines after them cover indexes
        ' 0, 1, 2, 3, 4, 5 and 8.
        PicSt2_Sfs2_0.Image = Image.FromFile("images/St2_Sfs2_0.png")
        PicSt2_Sfs2_1.Image = Image.FromFile("images/St2_Sfs2_1.png")
        PicSt2_Sfs2_2.Image = Image.FromFile("images/St2_Sfs2_2.png")
        PicSt2_Sfs2_3.Image = Image.FromFile("images/St2_Sfs2_3.png")
        PicSt2_Sfs2_4.Image = Image.FromFile("images/St2_Sfs2_4.png")
        PicSt2_Sfs2_5.Image = Image.FromFile("images/St2_Sfs2_5.png")
        PicSt2_Sfs2_6.Image = Image.FromFile("images/St2_Sfs2_6.png")
        PicSt2_Sfs2_7.Image = Image.FromFile("images/St2_Sfs2_7.png")
        PicSt2_Sfs2_8.Image = Image.FromFile("images/St2_Sfs2_8.png")
        PicSt2_Sfs2_9.Image = Image.FromFile("images/St2_Sfs2_9.png")
        PicSt2_Sfs2_1_Bkf00.Image = Image.FromFile("images/St2_Sfs2_1_Bkf00.png")
        PicSt2_Sfs2_0_Val00.Image = Image.FromFile("images/St2_Sfs2_0_Val00.png")
        PicSt2_Sfs2_1_Val00.Image = Image.FromFile("images/St2_Sfs2_1_Val00.png")
        PicSt2_Sfs2_1_Val01.Image = Image.FromFile("images/St2_Sfs2_1_Val01.png")
        PicSt2_Sfs2_1_Val02.Image = Image.FromFile("images/St2_Sfs2_1_Val02.png")
        PicSt2_Sfs2_2_Val00.Image = Image.FromFile("images/St2_Sfs2_2_Val00.png")
        PicSt2_Sfs2_3_Val00.Image = Image.FromFile("images/St2_Sfs2_3_Val00.png")
        PicSt2_Sfs2_3_Val01.Image = Image.FromFile("images/St2_Sfs2_3_Val01.png")

        PicSt2_Sfs2_4_Val00.Image = Image.FromFile("images/St2_Sfs2_4_Val00.png")

        PicSt2_Sfs2_5_Val00.Image = Image.FromFile("images/St2_Sfs2_5_Val00.png")

        PicSt2_Sfs2_8_Val00.Image = Image.FromFile("images/St2_Sfs2_8_Val00.png")
        ' The numbering goes from Sfs2 straight to Sfs4; no Sfs3 images load in this handler. Sfs4
        ' has base images 0 to 7, with Bkf00 for 6 and 7 and Val00 for 5 and 7.
        PicSt2_Sfs4_0.Image = Image.FromFile("images/St2_Sfs4_0.png")
        PicSt2_Sfs4_1.Image = Image.FromFile("images/St2_Sfs4_1.png")
        PicSt2_Sfs4_2.Image = Image.FromFile("images/St2_Sfs4_2.png")
        PicSt2_Sfs4_3.Image = Image.FromFile("images/St2_Sfs4_3.png")
        PicSt2_Sfs4_4.Image = Image.FromFile("images/St2_Sfs4_4.png")
        PicSt2_Sfs4_5.Image = Image.FromFile("images/St2_Sfs4_5.png")
        PicSt2_Sfs4_6.Image = Image.FromFile("images/St2_Sfs4_6.png")
        PicSt2_Sfs4_7.Image = Image.FromFile("images/St2_Sfs4_7.png")
        PicSt2_Sfs4_6_Bkf00.Image = Image.FromFile("images/St2_Sfs4_6_Bkf00.png")
        PicSt2_Sfs4_7_Bkf00.Image = Image.FromFile("images/St2_Sfs4_7_Bkf00.png")
        PicSt2_Sfs4_5_Val00.Image = Image.FromFile("images/St2_Sfs4_5_Val00.png")
        PicSt2_Sfs4_7_Val00.Image = Image.FromFile("images/St2_Sfs4_7_Val00.png")
        ' Fbs2 base images, indexes 0 to 13, fourteen loads.
        PicSt2_Fbs2_0.Image = Image.FromFile("images/St2_Fbs2_0.png")
        PicSt2_Fbs2_1.Image = Image.FromFile("images/St2_Fbs2_1.png")
        PicSt2_Fbs2_2.Image = Image.FromFile("images/St2_Fbs2_2.png")
        PicSt2_Fbs2_3.Image = Image.FromFile("images/St2_Fbs2_3.png")
        PicSt2_Fbs2_4.Image = Image.FromFile("images/St2_Fbs2_4.png")
        PicSt2_Fbs2_5.Image = Image.FromFile("images/St2_Fbs2_5.png")
        PicSt2_Fbs2_6.Image = Image.FromFile("images/St2_Fbs2_6.png")
        PicSt2_Fbs2_7.Image = Image.FromFile("images/St2_Fbs2_7.png")
        PicSt2_Fbs2_8.Image = Image.FromFile("images/St2_Fbs2_8.png")
        PicSt2_Fbs2_9.Image = Image.FromFile("images/St2_Fbs2_9.png")
        PicSt2_Fbs2_10.Image = Image.FromFile("images/St2_Fbs2_10.png")
        PicSt2_Fbs2_11.Image = Image.FromFile("images/St2_Fbs2_11.png")
        PicSt2_Fbs2_12.Image = Image.FromFile("images/St2_Fbs2_12.png")
        PicSt2_Fbs2_13.Image = Image.FromFile("images/St2_Fbs2_13.png")
        PicSt2_Fbs2_5_Bkf00.Image = Image.FromFile("images/St2_Fbs2_5_Bkf00.png")
        ' This path spells BKf00, while the control and the other paths use Bkf00. Windows matches
        ' file names without regard to case, so there it finds the same file.
        PicSt2_Fbs2_6_Bkf00.Image = Image.FromFile("images/St2_Fbs2_6_BKf00.png")
        PicSt2_Fbs2_8_Bkf00.Image = Image.FromFile("images/St2_Fbs2_8_Bkf00.png")
        PicSt2_Fbs2_13_Bkf00.Image = Image.FromFile("images/St2_Fbs2_13_Bkf00.png")
        ' Fbs2 Val images come in pairs, Val00 and Val01, for indexes 0, 4, 6, 7 and 12.
        PicSt2_Fbs2_0_Val00.Image = Image.FromFile("images/St2_Fbs2_0_Val00.png")
        PicSt2_Fbs2_0_Val01.Image = Image.FromFile("images/St2_Fbs2_0_Val01.png")
        PicSt2_Fbs2_4_Val00.Image = Image.FromFile("images/St2_Fbs2_4_Val00.png")
        PicSt2_Fbs2_4_Val01.Image = Image.FromFile("images/St2_Fbs2_4_Val01.png")
        PicSt2_Fbs2_6_Val00.Image = Image.FromFile("images/St2_Fbs2_6_Val00.png")
        PicSt2_Fbs2_6_Val01.Image = Image.FromFile("images/St2_Fbs2_6_Val01.png")
        PicSt2_Fbs2_7_Val00.Image = Image.FromFile("images/St2_Fbs2_7_Val00.png")
        PicSt2_Fbs2_7_Val01.Image = Image.FromFile("images/St2_Fbs2_7_Val01.png")

        PicSt2_Fbs2_12_Val00.Image = Image.FromFile("images/St2_Fbs2_12_Val00.png")
        PicSt2_Fbs2_12_Val01.Image = Image.FromFile("images/St2_Fbs2_12_Val01.png")
        'BOSS STAGE 2-1
        PicZbak5b.Image = Image.FromFile("images/Zbak5b.png")
        ' Boss images for the stage 2-1 group: the Zbak5b base, its _y and _s02 variants, and
        ' Zbak5bb.
        PicZbak5b_y.Image = Image.FromFile("images/Zbak5b_y.png")
        PicZbak5b_s02.Image = Image.FromFile("images/Zbak5b_s02.png")
        PicZbak5bb.Image = Image.FromFile("images/Zbak5bb.png")
        ' A shot image and a Hahenen image, loaded in the same boss group.
        PicMyshot1ygy.Image = Image.FromFile("images/Myshot1ygy.png")
        PicHahenen_0_7.Image = Image.FromFile("images/Hahenen_0_7.png")
        'アイテムIMAGE 20220505 003154
        PicItem1_1.Image = Image.FromFile("images/Item1_1.png")
        'キシカンスウＩＭＡＧＥ　１～ＭＡＸ
        '機敵関数IMAGE 機数字0～9
        PicJikiSuu123.Image = Image.FromFile("images/JikiSuu01.png")
        'やられテキスト　1　GAME OVER?
        PicTx1_GameOver00.Image = Image.FromFile("images/Tx1_GameOver00.png")
        ' Game-over text frames 00 to 02, in the same format as the frame on the line above.
        PicTx1_GameOver01.Image = Image.FromFile("images/Tx1_GameOver01.png")
        PicTx1_GameOver02.Image = Image.FromFile("images/Tx1_GameOver02.png")
        'IMAGE
        PicScoreBana0_0.Image = Image.FromFile("images/ScoreBana0_0.png")
        ' Second score banner image, 0_1, next to 0_0 on the line above.
        PicScoreBana0_1.Image = Image.FromFile("images/ScoreBana0_1.png")
        ' 2022 05 01 NO LOOP LAYER
        PicLayerCg14_1.Image = Image.FromFile("images/LayerCg14_1.png")
        ' LayerCg14 images 1 to 3.
        PicLayerCg14_2.Image = Image.FromFile("images/LayerCg14_2.png")
        PicLayerCg14_3.Image = Image.FromFile("images/LayerCg14_3.png")
        'stage num 表示 0_0
        PicKz_Stf_1_0.Image = Image.FromFile("images/Kz_Stf_1_0.png")
        ' Kz_Stf images for numbers 1, 2 and 3, each at position _0.
        PicKz_Stf_2_0.Image = Image.FromFile("images/Kz_Stf_2_0.png")
        PicKz_Stf_3_0.Image = Image.FromFile("images/Kz_Stf_3_0.png")
        'Start キカレ IMAGE(テキスト0)
        PicTx1_GameStart00.Image = Image.FromFile("images/Tx1_GameStart00.png")
        'ステージNO02 TEXT
        PicTx1_StageNo02.Image = Image.FromFile("images/Tx1_Stage02.png")
        'WARNING IMAGE
        PicTx1_GameWarning00.Image = Image.FromFile("images/Tx1_Warning00.png")
        'CLEAR
        PicTx1_GameClear00.Image = Image.FromFile("images/Tx1_Clear00.png")
        'ThankYou
        PicTx1_ThankYou00.Image = Image.FromFile("images/Tx1_ThankYou00.png")
        'GoodLuck
        PicTx1_GoodLuck00.Image = Image.FromFile("images/Tx1_GoodLuck00.png")
        'CD TEXT
        PicTx1_CdCg00.Image = Image.FromFile("images/Tx1_CdCg00.png")
        'END CD
        PicCdCg00.Image = Image.FromFile("images/CdCg00_st2.png")
        ' Ending images CdCg00 to CdCg11, twelve loads. Each file carries an _st2 suffix that the
        ' control name does not.
        PicCdCg01.Image = Image.FromFile("images/CdCg01_st2.png")
        PicCdCg02.Image = Image.FromFile("images/CdCg02_st2.png")
        PicCdCg03.Image = Image.FromFile("images/CdCg03_st2.png")
        PicCdCg04.Image = Image.FromFile("images/CdCg04_st2.png")
        PicCdCg05.Image = Image.FromFile("images/CdCg05_st2.png")
        PicCdCg06.Image = Image.FromFile("images/CdCg06_st2.png")
        PicCdCg07.Image = Image.FromFile("images/CdCg07_st2.png")
        PicCdCg08.Image = Image.FromFile("images/CdCg08_st2.png")
        PicCdCg09.Image = Image.FromFile("images/CdCg09_st2.png")
        PicCdCg10.Image = Image.FromFile("images/CdCg10_st2.png")
        PicCdCg11.Image = Image.FromFile("images/CdCg11_st2.png")
        ' Three text images for the ending, loaded after the numbered ending art.
        PicTx1_EndCd00.Image = Image.FromFile("images/Tx1_EndCd00.png")
        PicTx1_CGOA00.Image = Image.FromFile("images/Tx1_CGOA00.png")
        PicTx1_CGCA00.Image = Image.FromFile("images/Tx1_CGCA00.png")
        ' Set only after every image above has loaded. If any load fails, the form has no
        ' right-click menu from this handler.
        Me.ContextMenuStrip = ContextMenuStrip1
        ' Turning on the timer is the last step. If Timer1 is off until here, its ticks begin only
        ' after every control has its image and the context menu is attached.
        Timer1.Enabled = True
    End Sub
End Class
