' Loads the form's artwork from PNG files under a relative images folder and puts each picture on
' the Image property of one control of Form1, then attaches the form's context menu and turns on
' Timer1. All of this runs in one Load handler, once, before the form is first shown. The steps
' run in the written order with no error handling, so the first file that cannot be opened or
' decoded ends the handler at that line. When that happens, the controls further down keep
' whatever Image they had, the context menu is not attached and Timer1 stays disabled. Option
' Strict Off allows implicit narrowing conversions and late binding anywhere in this file.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs once, on the form's Load event, on the UI thread and before the first paint, so the
    ''' form cannot appear until every file below has been read and decoded. The two event
    ''' parameters are not used. A relative path such as "images/x.png" is resolved against the
    ''' process's current working directory, not the folder of the executable. Starting the program
    ''' from a different working directory therefore makes the first load throw.
    ''' </summary>
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Bitmap.FromFile is the shared Image.FromFile reached through Bitmap and returns an Image
        ' decoded from the file. It throws FileNotFoundException for a missing path and
        ' OutOfMemoryException for a file it cannot decode. The file stays locked while the
        ' returned Image is alive, so these PNGs cannot be replaced on disk while the form holds
        ' them.
        PicTitleCg00.Image = System.Drawing.Bitmap.FromFile("images/TitleCg00_St3.png")
        PicTitleCg01.Image = System.Drawing.Bitmap.FromFile("images/TitleCg01_St3.png")
        ' The path is used exactly as written, so its casing differs from the control's name here.
        ' Lookups ignore case only on file systems that themselves ignore case. Whoever renames
        ' files must keep each string and the file on disk in step.
        PicTitleCg02.Image = System.Drawing.Bitmap.FromFile("images/TitleCG02_St3.png")
        PicTitleCg03.Image = System.Drawing.Bitmap.FromFile("images/TitleCG03_St3.png")
        ' The numbers 01 to 03 recur across the groups that follow: Jiki01 to 03, their t and
        ' Bkf01 variants, Shot1 to Shot3 and J01 to J03. Adding another number means adding one
        ' line to each of those groups.
        PicJikiSelect01.Image = System.Drawing.Bitmap.FromFile("images/JikiSelect01.png")
        PicJikiSelect02.Image = System.Drawing.Bitmap.FromFile("images/JikiSelect02.png")
        PicJikiSelect03.Image = System.Drawing.Bitmap.FromFile("images/JikiSelect03.png")
        ' Several file names carry an _St3 suffix that the control name lacks; PicBack0_0_0, for
        ' example, is filled from Back0_0_0_St3.png. To swap the art for a control, change the
        ' string, not the control.
        PicBack0_0_0.Image = System.Drawing.Bitmap.FromFile("images/Back0_0_0_St3.png")
        ' The Wu and Wd images are loaded as alternating pairs, 00 then 01. Each control gets its
        ' own file, so the order among them matters only for where a failure would stop the run.
        PicBack3_0_0_Wu00.Image = System.Drawing.Bitmap.FromFile("images/Back3_0_0_Wu00.png")
        PicBack3_0_0_Wd00.Image = System.Drawing.Bitmap.FromFile("images/Back3_0_0_Wd00.png")
        PicBack3_0_0_Wu01.Image = System.Drawing.Bitmap.FromFile("images/Back3_0_0_Wu01.png")
        PicBack3_0_0_Wd01.Image = System.Drawing.Bitmap.FromFile("images/Back3_0_0_Wd01.png")
        ' The two O_B images, 00 and 01, are split by the two Bou images. Both O_B files have the
        ' _St3 suffix and both Bou files do not.
        PicBack4_0_0_O_B00.Image = System.Drawing.Bitmap.FromFile("images/Back4_0_0_O_B00_St3.png")
        PicBack4_0_0_Bou01.Image = System.Drawing.Bitmap.FromFile("images/Back4_0_0_Bou01.png")
        PicBack4_0_0_Bou02.Image = System.Drawing.Bitmap.FromFile("images/Back4_0_0_Bou02.png")
        PicBack4_0_0_O_B01.Image = System.Drawing.Bitmap.FromFile("images/Back4_0_0_O_B01_St3.png")
        ' Base images for Jiki01 to 03. The next three lines load the t variants and the three
        ' after that the Bkf01 variants, each from a file named like its control without the Pic
        ' prefix.
        PicJiki01.Image = System.Drawing.Bitmap.FromFile("images/Jiki01.png")
        PicJiki02.Image = System.Drawing.Bitmap.FromFile("images/Jiki02.png")
        PicJiki03.Image = System.Drawing.Bitmap.FromFile("images/Jiki03.png")
        PicJiki01t.Image = System.Drawing.Bitmap.FromFile("images/Jiki01t.png")
        PicJiki02t.Image = System.Drawing.Bitmap.FromFile("images/Jiki02t.png")
        PicJiki03t.Image = System.Drawing.Bitmap.FromFile("images/Jiki03t.png")
        PicJiki01_Bkf01.Image = System.Drawing.Bitmap.FromFile("images/Jiki01_Bkf01.png")
        PicJiki02_Bkf01.Image = System.Drawing.Bitmap.FromFile("images/Jiki02_Bkf01.png")
        PicJiki03_Bkf01.Image = System.Drawing.Bitmap.FromFile("images/Jiki03_Bkf01.png")
        'jiki01hiki
        PicJiki01_Shot1_1.Image = System.Drawing.Bitmap.FromFile("images/Shot1_1.png")
        ' Each Shot1_n is followed by its _Stf00 partner. For n = 1 to 7 that gives fourteen loads
        ' here, and the same fourteen-line pattern repeats for Shot2 and Shot3 below.
        PicJiki01_Shot1_1_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot1_1_Stf00.png")
        PicJiki01_Shot1_2.Image = System.Drawing.Bitmap.FromFile("images/Shot1_2.png")
        PicJiki01_Shot1_2_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot1_2_Stf00.png")
        PicJiki01_Shot1_3.Image = System.Drawing.Bitmap.FromFile("images/Shot1_3.png")
        PicJiki01_Shot1_3_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot1_3_Stf00.png")
        PicJiki01_Shot1_4.Image = System.Drawing.Bitmap.FromFile("images/Shot1_4.png")
        PicJiki01_Shot1_4_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot1_4_Stf00.png")
        PicJiki01_Shot1_5.Image = System.Drawing.Bitmap.FromFile("images/Shot1_5.png")
        PicJiki01_Shot1_5_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot1_5_Stf00.png")
        PicJiki01_Shot1_6.Image = System.Drawing.Bitmap.FromFile("images/Shot1_6.png")
        PicJiki01_Shot1_6_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot1_6_Stf00.png")
        PicJiki01_Shot1_7.Image = System.Drawing.Bitmap.FromFile("images/Shot1_7.png")
        PicJiki01_Shot1_7_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot1_7_Stf00.png")
        'jiki02hiki
        PicJiki02_Shot2_1.Image = System.Drawing.Bitmap.FromFile("images/Shot2_1.png")
        ' The controls are named PicJiki02_..., but the files carry only the Shot2_ part of the
        ' name, so searching the images folder for "Jiki02" will not find them.
        PicJiki02_Shot2_1_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot2_1_Stf00.png")
        PicJiki02_Shot2_2.Image = System.Drawing.Bitmap.FromFile("images/Shot2_2.png")
        PicJiki02_Shot2_2_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot2_2_Stf00.png")
        PicJiki02_Shot2_3.Image = System.Drawing.Bitmap.FromFile("images/Shot2_3.png")
        PicJiki02_Shot2_3_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot2_3_Stf00.png")
        PicJiki02_Shot2_4.Image = System.Drawing.Bitmap.FromFile("images/Shot2_4.png")
        PicJiki02_Shot2_4_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot2_4_Stf00.png")
        PicJiki02_Shot2_5.Image = System.Drawing.Bitmap.FromFile("images/Shot2_5.png")
        PicJiki02_Shot2_5_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot2_5_Stf00.png")
        PicJiki02_Shot2_6.Image = System.Drawing.Bitmap.FromFile("images/Shot2_6.png")
        PicJiki02_Shot2_6_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot2_6_Stf00.png")
        PicJiki02_Shot2_7.Image = System.Drawing.Bitmap.FromFile("images/Shot2_7.png")
        PicJiki02_Shot2_7_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot2_7_Stf00.png")
        'jiki03hiki
        PicJiki03_Shot3_1.Image = System.Drawing.Bitmap.FromFile("images/Shot3_1.png")
        ' Same layout as the two groups above: Shot3_1 to Shot3_7, each followed at once by its
        ' _Stf00 file.
        PicJiki03_Shot3_1_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot3_1_Stf00.png")
        PicJiki03_Shot3_2.Image = System.Drawing.Bitmap.FromFile("images/Shot3_2.png")
        PicJiki03_Shot3_2_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot3_2_Stf00.png")
        PicJiki03_Shot3_3.Image = System.Drawing.Bitmap.FromFile("images/Shot3_3.png")
        PicJiki03_Shot3_3_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot3_3_Stf00.png")
        PicJiki03_Shot3_4.Image = System.Drawing.Bitmap.FromFile("images/Shot3_4.png")
        PicJiki03_Shot3_4_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot3_4_Stf00.png")
        PicJiki03_Shot3_5.Image = System.Drawing.Bitmap.FromFile("images/Shot3_5.png")
        PicJiki03_Shot3_5_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot3_5_Stf00.png")
        PicJiki03_Shot3_6.Image = System.Drawing.Bitmap.FromFile("images/Shot3_6.png")
        PicJiki03_Shot3_6_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot3_6_Stf00.png")
        PicJiki03_Shot3_7.Image = System.Drawing.Bitmap.FromFile("images/Shot3_7.png")
        PicJiki03_Shot3_7_Stf00.Image = System.Drawing.Bitmap.FromFile("images/Shot3_7_Stf00.png")
        ' The control and file names share no word: PicJiki1_1_Bld1_1_1, PicJiki1_2_Bld1_1_1 and
        ' PicJiki1_3_Bld1_1_1 are filled from J01_Bc00, J02_Bc00 and J03_Bc00 in turn. This
        ' assignment is the only place that links them.
        PicJiki1_1_Bld1_1_1.Image = System.Drawing.Bitmap.FromFile("images/J01_Bc00.png")
        PicJiki1_2_Bld1_1_1.Image = System.Drawing.Bitmap.FromFile("images/J02_Bc00.png")
        PicJiki1_3_Bld1_1_1.Image = System.Drawing.Bitmap.FromFile("images/J03_Bc00.png")
        ' Single images that belong to no numbered series. Each is loaded once, with its file
        ' named after its control minus the Pic prefix.
        PicMyshot1ygy.Image = System.Drawing.Bitmap.FromFile("images/Myshot1ygy.png")
        PicHahenen_0_7.Image = System.Drawing.Bitmap.FromFile("images/Hahenen_0_7.png")
        PicZbak5b.Image = System.Drawing.Bitmap.FromFile("images/Zbak5b.png")
        PicZbak5b_y.Image = System.Drawing.Bitmap.FromFile("images/Zbak5b_y.png")
        PicZbak5bb.Image = System.Drawing.Bitmap.FromFile("images/Zbak5bb.png")
        PicItem1_1.Image = System.Drawing.Bitmap.FromFile("images/Item1_1.png")
        ' Zak3y gets a base image, one Bkf00 image and seven Val frames, Val00 to Val06, on the
        ' lines just below.
        PicZak3y.Image = System.Drawing.Bitmap.FromFile("images/Zak3y.png")
        PicZak3y_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Bkf00.png")
        PicZak3y_Val00.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Val00.png")
        PicZak3y_Val01.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Val01.png")
        PicZak3y_Val02.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Val02.png")
        PicZak3y_Val03.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Val03.png")
        PicZak3y_Val04.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Val04.png")
        PicZak3y_Val05.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Val05.png")
        PicZak3y_Val06.Image = System.Drawing.Bitmap.FromFile("images/Zak3y_Val06.png")
        ' Start of the St3_Sfs0 group. Two Op images come first, then a Bkf00 for Op0_0 only. The
        ' Val frames follow: four for Op0_0, two for Op0_1 and one for Op0_2.
        PicSt3_Sfs0_0_Op0_0.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_0.png")
        PicSt3_Sfs0_0_Op0_1.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_1.png")
        PicSt3_Sfs0_0_Op0_0_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_0_Bkf00.png")
        PicSt3_Sfs0_0_Op0_0_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_0_Val00.png")
        PicSt3_Sfs0_0_Op0_0_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_0_Val01.png")
        PicSt3_Sfs0_0_Op0_0_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_0_Val02.png")
        PicSt3_Sfs0_0_Op0_0_Val03.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_0_Val03.png")
        PicSt3_Sfs0_0_Op0_1_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_1_Val00.png")
        PicSt3_Sfs0_0_Op0_1_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_1_Val01.png")
        PicSt3_Sfs0_0_Op0_2_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0_Op0_2_Val00.png")
        ' Eight Sfs0 images, indices 0 to 7. Extra images exist only for some indices: Bkf00 for 2
        ' and 4, and Val frames for 2, 3, 4 and 7. Code that picks controls by index can rely only
        ' on the combinations loaded here.
        PicSt3_Sfs0_0.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_0.png")
        PicSt3_Sfs0_1.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_1.png")
        PicSt3_Sfs0_2.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_2.png")
        PicSt3_Sfs0_3.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_3.png")
        PicSt3_Sfs0_4.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_4.png")
        PicSt3_Sfs0_5.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_5.png")
        PicSt3_Sfs0_6.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_6.png")
        PicSt3_Sfs0_7.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_7.png")
        PicSt3_Sfs0_2_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_2_Bkf00.png")
        PicSt3_Sfs0_4_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_4_Bkf00.png")
        PicSt3_Sfs0_2_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_2_Val00.png")
        PicSt3_Sfs0_2_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_2_Val01.png")
        PicSt3_Sfs0_3_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_3_Val00.png")
        PicSt3_Sfs0_4_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_4_Val00.png")
        PicSt3_Sfs0_7_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_7_Val00.png")
        PicSt3_Sfs0_7_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs0_7_Val01.png")
        ' In the Sfs1 group the Sfs and Op indices match (Sfs1_0 with Op1_0, Sfs1_1 with Op1_1),
        ' unlike Sfs0 above, where both Op images sit under Sfs0_0. The Bkf00 below belongs to
        ' Op1_0 only.
        PicSt3_Sfs1_0_Op1_0.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Op1_0.png")
        PicSt3_Sfs1_1_Op1_1.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1_Op1_1.png")
        PicSt3_Sfs1_0_Op1_0_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Op1_0_Bkf00.png")
        PicSt3_Sfs1_0_Op1_0_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Op1_0_Val00.png")
        PicSt3_Sfs1_0_Op1_0_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Op1_0_Val01.png")
        PicSt3_Sfs1_1_Op1_1_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1_Op1_1_Val00.png")
        PicSt3_Sfs1_1_Op1_1_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1_Op1_1_Val01.png")
        PicSt3_Sfs1_2_Op1_2_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_2_Op1_2_Val00.png")
        ' Seven Sfs1 images, indices 0 to 6. Val frames per index: 0 has six, 1 has three, 2 has
        ' one, 4 has four, 5 has two and 6 has one. Index 3 has none, and only index 1 has a
        ' Bkf00.
        PicSt3_Sfs1_0.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0.png")
        PicSt3_Sfs1_1.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1.png")
        PicSt3_Sfs1_2.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_2.png")
        PicSt3_Sfs1_3.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_3.png")
        PicSt3_Sfs1_4.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_4.png")
        PicSt3_Sfs1_5.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_5.png")
        PicSt3_Sfs1_6.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_6.png")
        PicSt3_Sfs1_1_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1_Bkf00.png")
        PicSt3_Sfs1_0_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Val00.png")
        PicSt3_Sfs1_0_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Val01.png")
        PicSt3_Sfs1_0_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Val02.png")
        PicSt3_Sfs1_0_Val03.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Val03.png")
        PicSt3_Sfs1_0_Val04.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Val04.png")
        PicSt3_Sfs1_0_Val05.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_0_Val05.png")
        PicSt3_Sfs1_1_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1_Val00.png")
        PicSt3_Sfs1_1_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1_Val01.png")
        PicSt3_Sfs1_1_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_1_Val02.png")
        PicSt3_Sfs1_2_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_2_Val00.png")
        PicSt3_Sfs1_4_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_4_Val00.png")
        PicSt3_Sfs1_4_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_4_Val01.png")
        PicSt3_Sfs1_4_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_4_Val02.png")
        PicSt3_Sfs1_4_Val03.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_4_Val03.png")
        PicSt3_Sfs1_5_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_5_Val00.png")
        PicSt3_Sfs1_5_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_5_Val01.png")
        PicSt3_Sfs1_6_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs1_6_Val00.png")
        ' Two J03_Robo images, with a Bkf00 for Robo01. Robo00's Val00 to Val07 follow here, and
        ' its Val08 to Val11 are loaded much further down, after the Fbs0 group. Keep both ranges
        ' in mind when renumbering.
        PicSt3_J03_Robo00.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00.png")
        PicSt3_J03_Robo01.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo01.png")
        PicSt3_J03_Robo01_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo01_Bkf00.png")
        PicSt3_J03_Robo00_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val00.png")
        PicSt3_J03_Robo00_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val01.png")
        PicSt3_J03_Robo00_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val02.png")
        PicSt3_J03_Robo00_Val03.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val03.png")
        PicSt3_J03_Robo00_Val04.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val04.png")
        PicSt3_J03_Robo00_Val05.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val05.png")
        PicSt3_J03_Robo00_Val06.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val06.png")
        PicSt3_J03_Robo00_Val07.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val07.png")
        PicSt3_J03_Robo01_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo01_Val00.png")
        ' Eight S03_Robo0 images, indices 0 to 7. Only index 2 has a Bkf00. Val frames: index 2
        ' has three, 3, 5 and 6 have two each, and 7 has one.
        PicSt3_S03_Robo0_0.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_0.png")
        PicSt3_S03_Robo0_1.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_1.png")
        PicSt3_S03_Robo0_2.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_2.png")
        PicSt3_S03_Robo0_3.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_3.png")
        PicSt3_S03_Robo0_4.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_4.png")
        PicSt3_S03_Robo0_5.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_5.png")
        PicSt3_S03_Robo0_6.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_6.png")
        PicSt3_S03_Robo0_7.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_7.png")
        PicSt3_S03_Robo0_2_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_2_Bkf00.png")
        PicSt3_S03_Robo0_2_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_2_Val00.png")
        PicSt3_S03_Robo0_2_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_2_Val01.png")
        PicSt3_S03_Robo0_2_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_2_Val02.png")
        PicSt3_S03_Robo0_3_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_3_Val00.png")
        PicSt3_S03_Robo0_3_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_3_Val01.png")
        PicSt3_S03_Robo0_5_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_5_Val00.png")
        PicSt3_S03_Robo0_5_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_5_Val01.png")
        PicSt3_S03_Robo0_6_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_6_Val00.png")
        PicSt3_S03_Robo0_6_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_6_Val01.png")
        PicSt3_S03_Robo0_7_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_S03_Robo0_7_Val00.png")
        ' The Op2_0 image of Sfs2 comes with one Bkf00 and six Val frames, Val00 to Val05.
        PicSt3_Sfs2_0_Op2_0.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0.png")
        PicSt3_Sfs2_0_Op2_0_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0_Bkf00.png")
        PicSt3_Sfs2_0_Op2_0_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0_Val00.png")
        PicSt3_Sfs2_0_Op2_0_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0_Val01.png")
        PicSt3_Sfs2_0_Op2_0_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0_Val02.png")
        PicSt3_Sfs2_0_Op2_0_Val03.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0_Val03.png")
        PicSt3_Sfs2_0_Op2_0_Val04.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0_Val04.png")
        PicSt3_Sfs2_0_Op2_0_Val05.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Op2_0_Val05.png")
        ' Eight Sfs2 images, indices 0 to 7, with a Bkf00 for index 1 only. The Val numbers below
        ' are file names, not counts: index 3 loads only Val01, and index 5 has no Val frame at
        ' all.
        PicSt3_Sfs2_0.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0.png")
        PicSt3_Sfs2_1.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_1.png")
        PicSt3_Sfs2_2.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_2.png")
        PicSt3_Sfs2_3.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_3.png")
        PicSt3_Sfs2_4.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_4.png")
        PicSt3_Sfs2_5.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_5.png")
        PicSt3_Sfs2_6.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_6.png")
        PicSt3_Sfs2_7.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_7.png")
        PicSt3_Sfs2_1_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_1_Bkf00.png")
        PicSt3_Sfs2_0_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Val00.png")
        PicSt3_Sfs2_0_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Val01.png")
        PicSt3_Sfs2_0_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_0_Val02.png")
        PicSt3_Sfs2_1_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_1_Val00.png")
        PicSt3_Sfs2_1_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_1_Val01.png")
        PicSt3_Sfs2_2_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_2_Val00.png")
        PicSt3_Sfs2_2_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_2_Val01.png")
        PicSt3_Sfs2_3_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_3_Val01.png")
        PicSt3_Sfs2_4_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_4_Val00.png")
        PicSt3_Sfs2_6_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_6_Val00.png")
        PicSt3_Sfs2_6_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_6_Val01.png")
        PicSt3_Sfs2_7_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_7_Val00.png")
        PicSt3_Sfs2_7_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_7_Val01.png")
        PicSt3_Sfs2_7_Val02.Image = System.Drawing.Bitmap.FromFile("images/St3_Sfs2_7_Val02.png")
        ' Nine Fbs0 images, indices 0 to 8. Index 5 alone has two Bkf images, 00 and 01. Val
        ' frames exist for indices 1, 3, 4 and 8.
        PicSt3_Fbs0_0.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_0.png")
        PicSt3_Fbs0_1.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_1.png")
        PicSt3_Fbs0_2.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_2.png")
        PicSt3_Fbs0_3.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_3.png")
        PicSt3_Fbs0_4.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_4.png")
        PicSt3_Fbs0_5.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_5.png")
        PicSt3_Fbs0_6.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_6.png")
        PicSt3_Fbs0_7.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_7.png")
        PicSt3_Fbs0_8.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_8.png")
        PicSt3_Fbs0_5_Bkf00.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_5_Bkf00.png")
        PicSt3_Fbs0_5_Bkf01.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_5_Bkf01.png")
        PicSt3_Fbs0_1_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_1_Val00.png")
        PicSt3_Fbs0_3_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_3_Val00.png")
        PicSt3_Fbs0_3_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_3_Val01.png")
        PicSt3_Fbs0_4_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_4_Val00.png")
        PicSt3_Fbs0_4_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_4_Val01.png")
        PicSt3_Fbs0_8_Val00.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_8_Val00.png")
        PicSt3_Fbs0_8_Val01.Image = System.Drawing.Bitmap.FromFile("images/St3_Fbs0_8_Val01.png")
        ' These four frames continue J03_Robo00's Val00 to Val07 from the earlier group. Loading
        ' them here changes nothing in the result, since each assignment fills its own control.
        PicSt3_J03_Robo00_Val08.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val08.png")
        PicSt3_J03_Robo00_Val09.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val09.png")
        PicSt3_J03_Robo00_Val10.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val10.png")
        PicSt3_J03_Robo00_Val11.Image = System.Drawing.Bitmap.FromFile("images/St3_J03_Robo00_Val11.png")
        ' The control's name ends in 123 but its file is JikiSuu01.png, so the two names do not
        ' match.
        PicJikiSuu123.Image = System.Drawing.Bitmap.FromFile("images/JikiSuu01.png")
        ' Two ScoreBana images, 0_0 and 0_1, followed by three LayerCg14 images numbered 1 to 3.
        PicScoreBana0_0.Image = System.Drawing.Bitmap.FromFile("images/ScoreBana0_0.png")
        PicScoreBana0_1.Image = System.Drawing.Bitmap.FromFile("images/ScoreBana0_1.png")
        PicLayerCg14_1.Image = System.Drawing.Bitmap.FromFile("images/LayerCg14_1.png")
        PicLayerCg14_2.Image = System.Drawing.Bitmap.FromFile("images/LayerCg14_2.png")
        PicLayerCg14_3.Image = System.Drawing.Bitmap.FromFile("images/LayerCg14_3.png")
        ' Kz_Stf images for 1_0, 2_0 and 3_0, matching the three-way numbering used by the Jiki
        ' groups.
        PicKz_Stf_1_0.Image = System.Drawing.Bitmap.FromFile("images/Kz_Stf_1_0.png")
        PicKz_Stf_2_0.Image = System.Drawing.Bitmap.FromFile("images/Kz_Stf_2_0.png")
        PicKz_Stf_3_0.Image = System.Drawing.Bitmap.FromFile("images/Kz_Stf_3_0.png")
        ' Control and file names differ in several Tx1 images: PicTx1_StageNo03 takes Tx1_Stage03,
        ' PicTx1_GameWarning00 takes Tx1_Warning00 and PicTx1_GameClear00 takes Tx1_Clear00. Check
        ' the string, not the control name, when tracing a file.
        PicTx1_GameStart00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_GameStart00.png")
        PicTx1_StageNo03.Image = System.Drawing.Bitmap.FromFile("images/Tx1_Stage03.png")
        PicTx1_GameWarning00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_Warning00.png")
        PicTx1_GameClear00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_Clear00.png")
        PicTx1_ThankYou00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_ThankYou00.png")
        PicTx1_GoodLuck00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_GoodLuck00.png")
        PicTx1_CGOA00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_CGOA00.png")
        PicTx1_CGCA00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_CGCA00.png")
        ' GameOver00 to GameOver02 are three separate images, each on its own control.
        PicTx1_GameOver00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_GameOver00.png")
        PicTx1_GameOver01.Image = System.Drawing.Bitmap.FromFile("images/Tx1_GameOver01.png")
        PicTx1_GameOver02.Image = System.Drawing.Bitmap.FromFile("images/Tx1_GameOver02.png")
        ' Tx1_CdCg00 is a separate text image. It is followed by sixteen CdCg images, 00 to 15,
        ' all loaded from _St3 files.
        PicTx1_CdCg00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_CdCg00.png")
        PicCdCg00.Image = System.Drawing.Bitmap.FromFile("images/CdCg00_St3.png")
        PicCdCg01.Image = System.Drawing.Bitmap.FromFile("images/CdCg01_St3.png")
        PicCdCg02.Image = System.Drawing.Bitmap.FromFile("images/CdCg02_St3.png")
        PicCdCg03.Image = System.Drawing.Bitmap.FromFile("images/CdCg03_St3.png")
        PicCdCg04.Image = System.Drawing.Bitmap.FromFile("images/CdCg04_St3.png")
        PicCdCg05.Image = System.Drawing.Bitmap.FromFile("images/CdCg05_St3.png")
        PicCdCg06.Image = System.Drawing.Bitmap.FromFile("images/CdCg06_St3.png")
        PicCdCg07.Image = System.Drawing.Bitmap.FromFile("images/CdCg07_St3.png")
        PicCdCg08.Image = System.Drawing.Bitmap.FromFile("images/CdCg08_St3.png")
        PicCdCg09.Image = System.Drawing.Bitmap.FromFile("images/CdCg09_St3.png")
        PicCdCg10.Image = System.Drawing.Bitmap.FromFile("images/CdCg10_St3.png")
        PicCdCg11.Image = System.Drawing.Bitmap.FromFile("images/CdCg11_St3.png")
        PicCdCg12.Image = System.Drawing.Bitmap.FromFile("images/CdCg12_St3.png")
        PicCdCg13.Image = System.Drawing.Bitmap.FromFile("images/CdCg13_St3.png")
        PicCdCg14.Image = System.Drawing.Bitmap.FromFile("images/CdCg14_St3.png")
        PicCdCg15.Image = System.Drawing.Bitmap.FromFile("images/CdCg15_St3.png")
        ' Last file load. If execution reaches the next line, every image above was opened and
        ' decoded.
        PicTx1_EndCd00.Image = System.Drawing.Bitmap.FromFile("images/Tx1_EndCd00.png")
        ' Attaches ContextMenuStrip1 to the form itself. Because it comes after the loads, it is
        ' attached only if every file above loaded without throwing.
        Me.ContextMenuStrip = ContextMenuStrip1
        ' Turned on last, so Timer1 starts only after every image assignment and the menu hookup
        ' have finished. Its Tick handling can therefore find all these controls filled. If any
        ' load above throws, this line never runs and the timer stays off.
        Timer1.Enabled = True
    End Sub
End Class
