Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        ' 
        ' PicTx1_EndCd00
        ' 
        PicTx1_EndCd00.TabStop = False
        PicTx1_EndCd00.Visible = False
        ' 
        ' PicTx1_CGOA00
        ' 
        PicTx1_CGOA00.Location = New Point(52, 147)
        PicTx1_CGOA00.Name = "PicTx1_CGOA00"
        PicTx1_CGOA00.Size = New Size(18, 17)
        PicTx1_CGOA00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_CGOA00.TabIndex = 257
        PicTx1_CGOA00.TabStop = False
        PicTx1_CGOA00.Visible = False
        ' 
        ' PicTx1_CGCA00
        ' 
        PicTx1_CGCA00.Location = New Point(76, 147)
        PicTx1_CGCA00.Name = "PicTx1_CGCA00"
        PicTx1_CGCA00.Size = New Size(17, 17)
        PicTx1_CGCA00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_CGCA00.TabIndex = 258
        PicTx1_CGCA00.TabStop = False
        PicTx1_CGCA00.Visible = False
        ' 
        ' PicZbak5bb
        ' 
        PicZbak5bb.Location = New Point(99, 147)
        PicZbak5bb.Name = "PicZbak5bb"
        PicZbak5bb.Size = New Size(17, 17)
        PicZbak5bb.SizeMode = PictureBoxSizeMode.StretchImage
        PicZbak5bb.TabIndex = 259
        PicZbak5bb.TabStop = False
        PicZbak5bb.Visible = False
        ' 
        ' PicTx1_GameOver00
        ' 
        PicTx1_GameOver00.Location = New Point(122, 147)
        PicTx1_GameOver00.Name = "PicTx1_GameOver00"
        PicTx1_GameOver00.Size = New Size(18, 17)
        PicTx1_GameOver00.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GameOver00.TabIndex = 260
        PicTx1_GameOver00.TabStop = False
        PicTx1_GameOver00.Visible = False
        ' 
        ' PicTx1_GameOver01
        ' 
        PicTx1_GameOver01.Location = New Point(146, 147)
        PicTx1_GameOver01.Name = "PicTx1_GameOver01"
        PicTx1_GameOver01.Size = New Size(19, 17)
        PicTx1_GameOver01.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GameOver01.TabIndex = 261
        PicTx1_GameOver01.TabStop = False
        PicTx1_GameOver01.Visible = False
        ' 
        ' PicTx1_GameOver02
        ' 
        PicTx1_GameOver02.Location = New Point(171, 147)
        PicTx1_GameOver02.Name = "PicTx1_GameOver02"
        PicTx1_GameOver02.Size = New Size(18, 17)
        PicTx1_GameOver02.SizeMode = PictureBoxSizeMode.StretchImage
        PicTx1_GameOver02.TabIndex = 262
        PicTx1_GameOver02.TabStop = False
        PicTx1_GameOver02.Visible = False
        ' 
        ' PicJiki1_1_Bld1_1_1
        ' 
        PicJiki1_1_Bld1_1_1.Location = New Point(195, 147)
        PicJiki1_1_Bld1_1_1.Name = "PicJiki1_1_Bld1_1_1"
        PicJiki1_1_Bld1_1_1.Size = New Size(17, 17)
        PicJiki1_1_Bld1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_1_Bld1_1_1.TabIndex = 263
        PicJiki1_1_Bld1_1_1.TabStop = False
        PicJiki1_1_Bld1_1_1.Visible = False
        ' 
        ' PicJiki1_2_Bld1_1_1
        ' 
        PicJiki1_2_Bld1_1_1.Location = New Point(218, 147)
        PicJiki1_2_Bld1_1_1.Name = "PicJiki1_2_Bld1_1_1"
        PicJiki1_2_Bld1_1_1.Size = New Size(18, 17)
        PicJiki1_2_Bld1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_2_Bld1_1_1.TabIndex = 264
        PicJiki1_2_Bld1_1_1.TabStop = False
        PicJiki1_2_Bld1_1_1.Visible = False
        ' 
        ' PicJiki1_3_Bld1_1_1
        ' 
        PicJiki1_3_Bld1_1_1.Location = New Point(242, 147)
        PicJiki1_3_Bld1_1_1.Name = "PicJiki1_3_Bld1_1_1"
        PicJiki1_3_Bld1_1_1.Size = New Size(18, 17)
        PicJiki1_3_Bld1_1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicJiki1_3_Bld1_1_1.TabIndex = 265
        PicJiki1_3_Bld1_1_1.TabStop = False
        PicJiki1_3_Bld1_1_1.Visible = False
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.ImageScalingSize = New Size(20, 20)
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, FormToolStripMenuItem, JikiToolStripMenuItem, BackShotToolStripMenuItem, TimerToolStripMenuItem, PlayerToolStripMenuItem, MouseToolStripMenuItem, OptionToolStripMenuItem, AboutToolStripMenuItem})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(140, 220)
        ' 
        ' FileToolStripMenuItem
        ' 
        FileToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {GameStartStage3ToolStripMenuItem, ExitToolStripMenuItem})
        FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        FileToolStripMenuItem.Size = New Size(139, 24)
        FileToolStripMenuItem.Text = "File"
        ' 
        ' GameStartStage3ToolStripMenuItem
        ' 
        GameStartStage3ToolStripMenuItem.CheckOnClick = True
        GameStartStage3ToolStripMenuItem.Name = "GameStartStage3ToolStripMenuItem"
        GameStartStage3ToolStripMenuItem.Size = New Size(220, 26)
        GameStartStage3ToolStripMenuItem.Text = "Game Start Stage 3"
        ' 
        ' ExitToolStripMenuItem
        ' 
        ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        ExitToolStripMenuItem.Size = New Size(220, 26)
        ExitToolStripMenuItem.Text = "Exit"
        ' 
        ' FormToolStripMenuItem
        ' 
        FormToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {TitleBarToolStripMenuItem})
        FormToolStripMenuItem.Name = "FormToolStripMenuItem"
        FormToolStripMenuItem.Size = New Size(139, 24)
        FormToolStripMenuItem.Text = "Form"
        ' 
        ' TitleBarToolStripMenuItem
        ' 
        TitleBarToolStripMenuItem.CheckOnClick = True
        TitleBarToolStripMenuItem.Name = "TitleBarToolStripMenuItem"
        TitleBarToolStripMenuItem.Size = New Size(147, 26)
        TitleBarToolStripMenuItem.Text = "Title Bar"
        ' 
        ' JikiToolStripMenuItem
        ' 
        JikiToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {JikiTYPE1ToolStripMenuItem, JikiTYPE2ToolStripMenuItem, JikiTYPE3ToolStripMenuItem})
        JikiToolStripMenuItem.Name = "JikiToolStripMenuItem"
        JikiToolStripMenuItem.Size = New Size(139, 24)
        JikiToolStripMenuItem.Text = "Jiki"
        ' 
        ' JikiTYPE1ToolStripMenuItem
        ' 
        JikiTYPE1ToolStripMenuItem.CheckOnClick = True
        JikiTYPE1ToolStripMenuItem.Name = "JikiTYPE1ToolStripMenuItem"
        JikiTYPE1ToolStripMenuItem.Size = New Size(162, 26)
        JikiTYPE1ToolStripMenuItem.Text = "Jiki TYPE-1"
        ' 
        ' JikiTYPE2ToolStripMenuItem
        ' 
        JikiTYPE2ToolStripMenuItem.CheckOnClick = True
        JikiTYPE2ToolStripMenuItem.Name = "JikiTYPE2ToolStripMenuItem"
        JikiTYPE2ToolStripMenuItem.Size = New Size(162, 26)
        JikiTYPE2ToolStripMenuItem.Text = "Jiki TYPE-2"
        ' 
        ' JikiTYPE3ToolStripMenuItem
        ' 
        JikiTYPE3ToolStripMenuItem.CheckOnClick = True
        JikiTYPE3ToolStripMenuItem.Name = "JikiTYPE3ToolStripMenuItem"
        JikiTYPE3ToolStripMenuItem.Size = New Size(162, 26)
        JikiTYPE3ToolStripMenuItem.Text = "Jiki TYPE-3"
        ' 
        ' BackShotToolStripMenuItem
        ' 
        BackShotToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {BackShotNo1ToolStripMenuItem, BackShotNo2ToolStripMenuItem, BackShotNo3ToolStripMenuItem, BackShotNo4ToolStripMenuItem, BackShotNo5ToolStripMenuItem, BackShotNo6ToolStripMenuItem, BackShotNo7ToolStripMenuItem})
        BackShotToolStripMenuItem.Name = "BackShotToolStripMenuItem"
        BackShotToolStripMenuItem.Size = New Size(139, 24)
        BackShotToolStripMenuItem.Text = "BackShot"
        ' 
        ' BackShotNo1ToolStripMenuItem
        ' 
        BackShotNo1ToolStripMenuItem.CheckOnClick = True
        BackShotNo1ToolStripMenuItem.Name = "BackShotNo1ToolStripMenuItem"
        BackShotNo1ToolStripMenuItem.Size = New Size(193, 26)
        BackShotNo1ToolStripMenuItem.Text = "Back Shot No 1"
        ' 
        ' BackShotNo2ToolStripMenuItem
        ' 
        BackShotNo2ToolStripMenuItem.CheckOnClick = True
        BackShotNo2ToolStripMenuItem.Name = "BackShotNo2ToolStripMenuItem"
        BackShotNo2ToolStripMenuItem.Size = New Size(193, 26)
        BackShotNo2ToolStripMenuItem.Text = "Back Shot No 2"
        ' 
        ' BackShotNo3ToolStripMenuItem
        ' 
        BackShotNo3ToolStripMenuItem.CheckOnClick = True
        BackShotNo3ToolStripMenuItem.Name = "BackShotNo3ToolStripMenuItem"
        BackShotNo3ToolStripMenuItem.Size = New Size(193, 26)
        BackShotNo3ToolStripMenuItem.Text = "Back Shot No 3"
        ' 
        ' BackShotNo4ToolStripMenuItem
        ' 
        BackShotNo4ToolStripMenuItem.CheckOnClick = True
        BackShotNo4ToolStripMenuItem.Name = "BackShotNo4ToolStripMenuItem"
        BackShotNo4ToolStripMenuItem.Size = New Size(193, 26)
        BackShotNo4ToolStripMenuItem.Text = "Back Shot No 4"
        ' 
        ' BackShotNo5ToolStripMenuItem
        ' 
        BackShotNo5ToolStripMenuItem.CheckOnClick = True
        BackShotNo5ToolStripMenuItem.Name = "BackShotNo5ToolStripMenuItem"
        BackShotNo5ToolStripMenuItem.Size = New Size(193, 26)
        BackShotNo5ToolStripMenuItem.Text = "Back Shot No 5"
        ' 
        ' BackShotNo6ToolStripMenuItem
        ' 
        BackShotNo6ToolStripMenuItem.CheckOnClick = True
        BackShotNo6ToolStripMenuItem.Name = "BackShotNo6ToolStripMenuItem"
        BackShotNo6ToolStripMenuItem.Size = New Size(193, 26)
        BackShotNo6ToolStripMenuItem.Text = "Back Shot No 6"
        ' 
        ' BackShotNo7ToolStripMenuItem
        ' 
        BackShotNo7ToolStripMenuItem.CheckOnClick = True
        BackShotNo7ToolStripMenuItem.Name = "BackShotNo7ToolStripMenuItem"
        BackShotNo7ToolStripMenuItem.Size = New Size(193, 26)
        BackShotNo7ToolStripMenuItem.Text = "Back Shot No 7"
        ' 
        ' TimerToolStripMenuItem
        ' 
        TimerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Timer5ToolStripMenuItem, Timer10ToolStripMenuItem, Timer15ToolStripMenuItem, Timer20ToolStripMenuItem, Timer25ToolStripMenuItem, Timer30ToolStripMenuItem, Timer35ToolStripMenuItem, Timer40ToolStripMenuItem, Timer45ToolStripMenuItem, Timer50ToolStripMenuItem})
        TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        TimerToolStripMenuItem.Size = New Size(139, 24)
        TimerToolStripMenuItem.Text = "Timer"
        ' 
        ' Timer5ToolStripMenuItem
        ' 
        Timer5ToolStripMenuItem.CheckOnClick = True
        Timer5ToolStripMenuItem.Name = "Timer5ToolStripMenuItem"
        Timer5ToolStripMenuItem.Size = New Size(150, 26)
        Timer5ToolStripMenuItem.Text = "Timer 5"
        ' 
        ' Timer10ToolStripMenuItem
        ' 
        Timer10ToolStripMenuItem.CheckOnClick = True
        Timer10ToolStripMenuItem.Name = "Timer10ToolStripMenuItem"
        Timer10ToolStripMenuItem.Size = New Size(150, 26)
        Timer10ToolStripMenuItem.Text = "Timer 10"
        ' 
        ' Timer15ToolStripMenuItem
        ' 
        Timer15ToolStripMenuItem.CheckOnClick = True
        Timer15ToolStripMenuItem.Name = "Timer15ToolStripMenuItem"
        Timer15ToolStripMenuItem.Size = New Size(150, 26)
        Timer15ToolStripMenuItem.Text = "Timer 15"
        ' 
        ' Timer20ToolStripMenuItem
        ' 
        Timer20ToolStripMenuItem.CheckOnClick = True
        Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Timer20ToolStripMenuItem.Size = New Size(150, 26)
        Timer20ToolStripMenuItem.Text = "Timer 20"
        ' 
        ' Timer25ToolStripMenuItem
        ' 
        Timer25ToolStripMenuItem.CheckOnClick = True
        Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Timer25ToolStripMenuItem.Size = New Size(150, 26)
        Timer25ToolStripMenuItem.Text = "Timer 25"
        ' 
        ' Timer30ToolStripMenuItem
        ' 
        Timer30ToolStripMenuItem.CheckOnClick = True
        Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Timer30ToolStripMenuItem.Size = New Size(150, 26)
        Timer30ToolStripMenuItem.Text = "Timer 30"
        ' 
        ' Timer35ToolStripMenuItem
        ' 
        Timer35ToolStripMenuItem.CheckOnClick = True
        Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Timer35ToolStripMenuItem.Size = New Size(150, 26)
        Timer35ToolStripMenuItem.Text = "Timer 35"
        ' 
        ' Timer40ToolStripMenuItem
        ' 
        Timer40ToolStripMenuItem.CheckOnClick = True
        Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Timer40ToolStripMenuItem.Size = New Size(150, 26)
        Timer40ToolStripMenuItem.Text = "Timer 40"
        ' 
        ' Timer45ToolStripMenuItem
        ' 
        Timer45ToolStripMenuItem.CheckOnClick = True
        Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Timer45ToolStripMenuItem.Size = New Size(150, 26)
        Timer45ToolStripMenuItem.Text = "Timer 45"
        ' 
        ' Timer50ToolStripMenuItem
        ' 
        Timer50ToolStripMenuItem.CheckOnClick = True
        Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Timer50ToolStripMenuItem.Size = New Size(150, 26)
        Timer50ToolStripMenuItem.Text = "Timer 50"
        ' 
        ' PlayerToolStripMenuItem
        ' 
        PlayerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {JikiSuu0ToolStripMenuItem, JikiSuu1ToolStripMenuItem, JikiSuu2ToolStripMenuItem, JikiSuu3ToolStripMenuItem, JikiSuu4ToolStripMenuItem, JikiSuu5ToolStripMenuItem, JikiSuu10ToolStripMenuItem, JikiSuu100ToolStripMenuItem, JikiSuu1000ToolStripMenuItem})
        PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        PlayerToolStripMenuItem.Size = New Size(139, 24)
        PlayerToolStripMenuItem.Text = "Player"
        ' 
        ' JikiSuu0ToolStripMenuItem
        ' 
        JikiSuu0ToolStripMenuItem.CheckOnClick = True
        JikiSuu0ToolStripMenuItem.Name = "JikiSuu0ToolStripMenuItem"
        JikiSuu0ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu0ToolStripMenuItem.Text = "Jiki Suu 0"
        ' 
        ' JikiSuu1ToolStripMenuItem
        ' 
        JikiSuu1ToolStripMenuItem.CheckOnClick = True
        JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        JikiSuu1ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        ' 
        ' JikiSuu2ToolStripMenuItem
        ' 
        JikiSuu2ToolStripMenuItem.CheckOnClick = True
        JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        JikiSuu2ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        ' 
        ' JikiSuu3ToolStripMenuItem
        ' 
        JikiSuu3ToolStripMenuItem.CheckOnClick = True
        JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        JikiSuu3ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        ' 
        ' JikiSuu4ToolStripMenuItem
        ' 
        JikiSuu4ToolStripMenuItem.CheckOnClick = True
        JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        JikiSuu4ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        ' 
        ' JikiSuu5ToolStripMenuItem
        ' 
        JikiSuu5ToolStripMenuItem.CheckOnClick = True
        JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        JikiSuu5ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        ' 
        ' JikiSuu10ToolStripMenuItem
        ' 
        JikiSuu10ToolStripMenuItem.CheckOnClick = True
        JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        JikiSuu10ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        ' 
        ' JikiSuu100ToolStripMenuItem
        ' 
        JikiSuu100ToolStripMenuItem.CheckOnClick = True
        JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        JikiSuu100ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        ' 
        ' JikiSuu1000ToolStripMenuItem
        ' 
        JikiSuu1000ToolStripMenuItem.CheckOnClick = True
        JikiSuu1000ToolStripMenuItem.Name = "JikiSuu1000ToolStripMenuItem"
        JikiSuu1000ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu1000ToolStripMenuItem.Text = "Jiki Suu 1000"
        ' 
        ' MouseToolStripMenuItem
        ' 
        MouseToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {MousePlayOnToolStripMenuItem, MousePlayOffToolStripMenuItem})
        MouseToolStripMenuItem.Name = "MouseToolStripMenuItem"
        MouseToolStripMenuItem.Size = New Size(139, 24)
        MouseToolStripMenuItem.Text = "Mouse"
        ' 
        ' MousePlayOnToolStripMenuItem
        ' 
        MousePlayOnToolStripMenuItem.CheckOnClick = True
        MousePlayOnToolStripMenuItem.Name = "MousePlayOnToolStripMenuItem"
        MousePlayOnToolStripMenuItem.Size = New Size(191, 26)
        MousePlayOnToolStripMenuItem.Text = "Mouse Play On"
        ' 
        ' MousePlayOffToolStripMenuItem
        ' 
        MousePlayOffToolStripMenuItem.CheckOnClick = True
        MousePlayOffToolStripMenuItem.Name = "MousePlayOffToolStripMenuItem"
        MousePlayOffToolStripMenuItem.Size = New Size(191, 26)
        MousePlayOffToolStripMenuItem.Text = "Mouse Play Off"
        ' 
        ' OptionToolStripMenuItem
        ' 
        OptionToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {JikiTenmetuToolStripMenuItem, GageToolStripMenuItem, ScoreToolStripMenuItem, JikiSuuGageToolStripMenuItem, StaffRollKazarigataToolStripMenuItem1, StopToolStripMenuItem})
        OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        OptionToolStripMenuItem.Size = New Size(139, 24)
        OptionToolStripMenuItem.Text = "Option"
        ' 
        ' JikiTenmetuToolStripMenuItem
        ' 
        JikiTenmetuToolStripMenuItem.CheckOnClick = True
        JikiTenmetuToolStripMenuItem.Name = "JikiTenmetuToolStripMenuItem"
        JikiTenmetuToolStripMenuItem.Size = New Size(227, 26)
        JikiTenmetuToolStripMenuItem.Text = "Jiki Tenmetu"
        ' 
        ' GageToolStripMenuItem
        ' 
        GageToolStripMenuItem.CheckOnClick = True
        GageToolStripMenuItem.Name = "GageToolStripMenuItem"
        GageToolStripMenuItem.Size = New Size(227, 26)
        GageToolStripMenuItem.Text = "Gage"
        ' 
        ' ScoreToolStripMenuItem
        ' 
        ScoreToolStripMenuItem.CheckOnClick = True
        ScoreToolStripMenuItem.Name = "ScoreToolStripMenuItem"
        ScoreToolStripMenuItem.Size = New Size(227, 26)
        ScoreToolStripMenuItem.Text = "Score"
        ' 
        ' JikiSuuGageToolStripMenuItem
        ' 
        JikiSuuGageToolStripMenuItem.CheckOnClick = True
        JikiSuuGageToolStripMenuItem.Name = "JikiSuuGageToolStripMenuItem"
        JikiSuuGageToolStripMenuItem.Size = New Size(227, 26)
        JikiSuuGageToolStripMenuItem.Text = "Jiki Suu Gage"
        ' 
        ' StaffRollKazarigataToolStripMenuItem1
        ' 
        StaffRollKazarigataToolStripMenuItem1.CheckOnClick = True
        StaffRollKazarigataToolStripMenuItem1.Name = "StaffRollKazarigataToolStripMenuItem1"
        StaffRollKazarigataToolStripMenuItem1.Size = New Size(227, 26)
        StaffRollKazarigataToolStripMenuItem1.Text = "Staff Roll Kazarigata"
        ' 
        ' StopToolStripMenuItem
        ' 
        StopToolStripMenuItem.CheckOnClick = True
        StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        StopToolStripMenuItem.Size = New Size(227, 26)
        StopToolStripMenuItem.Text = "Stop"
        ' 
        ' AboutToolStripMenuItem
        ' 
        AboutToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {VersionNoToolStripMenuItem})
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New Size(139, 24)
        AboutToolStripMenuItem.Text = "About"
        ' 
        ' VersionNoToolStripMenuItem
        ' 
        VersionNoToolStripMenuItem.Name = "VersionNoToolStripMenuItem"
        VersionNoToolStripMenuItem.Size = New Size(164, 26)
        VersionNoToolStripMenuItem.Text = "Version No"
        ' 
        ' PicItem1_1
        ' 
        PicItem1_1.Location = New Point(266, 147)
        PicItem1_1.Name = "PicItem1_1"
        PicItem1_1.Size = New Size(16, 17)
        PicItem1_1.SizeMode = PictureBoxSizeMode.StretchImage
        PicItem1_1.TabIndex = 266
        PicItem1_1.TabStop = False
        PicItem1_1.Visible = False
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(8F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackgroundImageLayout = ImageLayout.Stretch
        ClientSize = New Size(1262, 673)
        Controls.Add(PicItem1_1)
        Controls.Add(PicJiki1_3_Bld1_1_1)
        Controls.Add(PicJiki1_2_Bld1_1_1)
        Controls.Add(PicJiki1_1_Bld1_1_1)
        Controls.Add(PicTx1_GameOver02)
        Controls.Add(PicTx1_GameOver01)
        Controls.Add(PicTx1_GameOver00)
        Controls.Add(PicZbak5bb)
        Controls.Add(PicTx1_CGCA00)
        Controls.Add(PicTx1_CGOA00)
        Controls.Add(PicTx1_EndCd00)
        Controls.Add(PicTx1_CdCg00)
        Controls.Add(PicTx1_GoodLuck00)
        Controls.Add(PicTx1_ThankYou00)
        Controls.Add(PicTx1_GameClear00)
        Controls.Add(PicTx1_GameWarning00)
        Controls.Add(PicTx1_GameStart00)
        Controls.Add(PicTx1_StageNo03)
        Controls.Add(PicCdCg02)
        Controls.Add(PicCdCg14)
        Controls.Add(PicCdCg15)
        Controls.Add(PicCdCg12)
        Controls.Add(PicCdCg13)
        Controls.Add(PicCdCg11)
        Controls.Add(PicCdCg10)
        Controls.Add(PicCdCg09)
        Controls.Add(PicCdCg08)
        Controls.Add(PicCdCg07)
        Controls.Add(PicCdCg06)
        Controls.Add(PicCdCg05)
        Controls.Add(PicCdCg04)
        Controls.Add(PicCdCg03)
        Controls.Add(PicCdCg01)
        Controls.Add(PicCdCg00)
        Controls.Add(PicKz_Stf_3_0)
        Controls.Add(PicKz_Stf_2_0)
        Controls.Add(PicKz_Stf_1_0)
        Controls.Add(PicLayerCg14_3)
        Controls.Add(PicLayerCg14_2)
        Controls.Add(PicLayerCg14_1)
        Controls.Add(PicScoreBana0_1)
        Controls.Add(PicScoreBana0_0)
        Controls.Add(PicSt3_Fbs0_1_Val00)
        Controls.Add(PicSt3_J03_Robo00_Val11)
        Controls.Add(PicSt3_J03_Robo00_Val10)
        Controls.Add(PicSt3_J03_Robo00_Val09)
        Controls.Add(PicSt3_J03_Robo00_Val08)
        Controls.Add(PicSt3_Fbs0_4_Val01)
        Controls.Add(PicSt3_Fbs0_4_Val00)
        Controls.Add(PicSt3_Fbs0_8_Val01)
        Controls.Add(PicSt3_Fbs0_8_Val00)
        Controls.Add(PicSt3_Fbs0_3_Val01)
        Controls.Add(PicSt3_Fbs0_3_Val00)
        Controls.Add(PicSt3_Fbs0_5_Bkf01)
        Controls.Add(PicSt3_Fbs0_5_Bkf00)
        Controls.Add(PicSt3_Fbs0_8)
        Controls.Add(PicSt3_Fbs0_7)
        Controls.Add(PicSt3_Fbs0_6)
        Controls.Add(PicSt3_Fbs0_5)
        Controls.Add(PicSt3_Fbs0_4)
        Controls.Add(PicSt3_Fbs0_3)
        Controls.Add(PicSt3_Fbs0_2)
        Controls.Add(PicSt3_Fbs0_1)
        Controls.Add(PicSt3_Fbs0_0)
        Controls.Add(PicSt3_Sfs2_3_Val01)
        Controls.Add(PicSt3_Sfs2_0_Val02)
        Controls.Add(PicSt3_Sfs2_0_Val01)
        Controls.Add(PicSt3_Sfs2_0_Val00)
        Controls.Add(PicSt3_Sfs2_1_Val01)
        Controls.Add(PicSt3_Sfs2_2_Val01)
        Controls.Add(PicSt3_Sfs2_1_Val00)
        Controls.Add(PicSt3_Sfs2_2_Val00)
        Controls.Add(PicSt3_Sfs2_4_Val00)
        Controls.Add(PicSt3_Sfs2_6_Val01)
        Controls.Add(PicSt3_Sfs2_6_Val00)
        Controls.Add(PicSt3_Sfs2_7_Val02)
        Controls.Add(PicSt3_Sfs2_7_Val01)
        Controls.Add(PicSt3_Sfs2_7_Val00)
        Controls.Add(PicSt3_Sfs2_1_Bkf00)
        Controls.Add(PicSt3_Sfs2_7)
        Controls.Add(PicSt3_Sfs2_6)
        Controls.Add(PicSt3_Sfs2_5)
        Controls.Add(PicSt3_Sfs2_4)
        Controls.Add(PicSt3_Sfs2_3)
        Controls.Add(PicSt3_Sfs2_2)
        Controls.Add(PicSt3_Sfs2_1)
        Controls.Add(PicSt3_Sfs2_0)
        Controls.Add(PicSt3_Sfs2_0_Op2_0_Val05)
        Controls.Add(PicSt3_Sfs2_0_Op2_0_Val04)
        Controls.Add(PicSt3_Sfs2_0_Op2_0_Val03)
        Controls.Add(PicSt3_Sfs2_0_Op2_0_Val02)
        Controls.Add(PicSt3_Sfs2_0_Op2_0_Val01)
        Controls.Add(PicSt3_Sfs2_0_Op2_0_Val00)
        Controls.Add(PicSt3_Sfs2_0_Op2_0_Bkf00)
        Controls.Add(PicSt3_Sfs2_0_Op2_0)
        Controls.Add(PicSt3_J03_Robo01_Val00)
        Controls.Add(PicSt3_S03_Robo0_7_Val00)
        Controls.Add(PicSt3_S03_Robo0_2_Val02)
        Controls.Add(PicSt3_S03_Robo0_2_Val01)
        Controls.Add(PicSt3_S03_Robo0_2_Val00)
        Controls.Add(PicSt3_S03_Robo0_3_Val01)
        Controls.Add(PicSt3_S03_Robo0_5_Val01)
        Controls.Add(PicSt3_S03_Robo0_5_Val00)
        Controls.Add(PicSt3_S03_Robo0_3_Val00)
        Controls.Add(PicSt3_J03_Robo00_Val07)
        Controls.Add(PicSt3_J03_Robo00_Val06)
        Controls.Add(PicSt3_J03_Robo00_Val05)
        Controls.Add(PicSt3_S03_Robo0_6_Val01)
        Controls.Add(PicSt3_S03_Robo0_6_Val00)
        Controls.Add(PicSt3_S03_Robo0_2_Bkf00)
        Controls.Add(PicSt3_S03_Robo0_7)
        Controls.Add(PicSt3_S03_Robo0_6)
        Controls.Add(PicSt3_S03_Robo0_5)
        Controls.Add(PicSt3_S03_Robo0_4)
        Controls.Add(PicSt3_S03_Robo0_3)
        Controls.Add(PicSt3_S03_Robo0_2)
        Controls.Add(PicSt3_S03_Robo0_1)
        Controls.Add(PicSt3_S03_Robo0_0)
        Controls.Add(PicSt3_J03_Robo00_Val04)
        Controls.Add(PicSt3_J03_Robo00_Val03)
        Controls.Add(PicSt3_J03_Robo00_Val02)
        Controls.Add(PicSt3_J03_Robo00_Val01)
        Controls.Add(PicSt3_J03_Robo00_Val00)
        Controls.Add(PicSt3_J03_Robo01_Bkf00)
        Controls.Add(PicSt3_J03_Robo01)
        Controls.Add(PicSt3_J03_Robo00)
        Controls.Add(Bw_U_V1_Val2_0_0)
        Controls.Add(PicSt3_Sfs1_6_Val00)
        Controls.Add(PicSt3_Sfs1_0_Val05)
        Controls.Add(PicSt3_Sfs1_0_Val04)
        Controls.Add(PicSt3_Sfs1_1_Val02)
        Controls.Add(PicSt3_Sfs1_0_Val03)
        Controls.Add(PicSt3_Sfs1_4_Val03)
        Controls.Add(PicSt3_Sfs1_4_Val02)
        Controls.Add(PicSt3_Sfs1_0_Val02)
        Controls.Add(PicSt3_Sfs1_0_Val01)
        Controls.Add(PicSt3_Sfs1_0_Val00)
        Controls.Add(PicSt3_Sfs1_4_Val01)
        Controls.Add(PicSt3_Sfs1_2_Val00)
        Controls.Add(PicSt3_Sfs1_1_Val01)
        Controls.Add(PicSt3_Sfs1_1_Val00)
        Controls.Add(PicSt3_Sfs1_4_Val00)
        Controls.Add(PicSt3_Sfs1_5_Val01)
        Controls.Add(PicSt3_Sfs1_5_Val00)
        Controls.Add(PicSt3_Sfs1_1_Bkf00)
        Controls.Add(PicSt3_Sfs1_6)
        Controls.Add(PicSt3_Sfs1_5)
        Controls.Add(PicSt3_Sfs1_4)
        Controls.Add(PicSt3_Sfs1_3)
        Controls.Add(PicSt3_Sfs1_2)
        Controls.Add(PicSt3_Sfs1_1)
        Controls.Add(PicSt3_Sfs1_0)
        Controls.Add(PicSt3_Sfs1_0_Op1_0_Val01)
        Controls.Add(PicSt3_Sfs1_2_Op1_2_Val00)
        Controls.Add(PicSt3_Sfs1_0_Op1_0_Val00)
        Controls.Add(PicSt3_Sfs1_1_Op1_1_Val01)
        Controls.Add(PicSt3_Sfs1_1_Op1_1_Val00)
        Controls.Add(PicSt3_Sfs1_0_Op1_0_Bkf00)
        Controls.Add(PicSt3_Sfs1_1_Op1_1)
        Controls.Add(PicSt3_Sfs1_0_Op1_0)
        Controls.Add(PicSt3_Sfs0_4_Val00)
        Controls.Add(PicSt3_Sfs0_0_Op0_1_Val01)
        Controls.Add(PicSt3_Sfs0_2_Val01)
        Controls.Add(PicSt3_Sfs0_7_Val01)
        Controls.Add(PicSt3_Sfs0_2_Val00)
        Controls.Add(PicSt3_Sfs0_3_Val00)
        Controls.Add(PicSt3_Sfs0_7_Val00)
        Controls.Add(PicSt3_Sfs0_2_Bkf00)
        Controls.Add(PicSt3_Sfs0_4_Bkf00)
        Controls.Add(PicSt3_Sfs0_7)
        Controls.Add(PicSt3_Sfs0_6)
        Controls.Add(PicSt3_Sfs0_5)
        Controls.Add(PicSt3_Sfs0_4)
        Controls.Add(PicSt3_Sfs0_3)
        Controls.Add(PicSt3_Sfs0_2)
        Controls.Add(PicSt3_Sfs0_1)
        Controls.Add(PicSt3_Sfs0_0)
        Controls.Add(PicSt3_Sfs0_0_Op0_0_Val03)
        Controls.Add(PicSt3_Sfs0_0_Op0_2_Val00)
        Controls.Add(PicSt3_Sfs0_0_Op0_0_Val02)
        Controls.Add(PicSt3_Sfs0_0_Op0_0_Val01)
        Controls.Add(PicSt3_Sfs0_0_Op0_0_Val00)
        Controls.Add(PicSt3_Sfs0_0_Op0_1_Val00)
        Controls.Add(PicSt3_Sfs0_0_Op0_0_Bkf00)
        Controls.Add(PicSt3_Sfs0_0_Op0_1)
        Controls.Add(PicSt3_Sfs0_0_Op0_0)
        Controls.Add(PicJikiSelect03)
        Controls.Add(PicJikiSelect02)
        Controls.Add(PicJikiSelect01)
        Controls.Add(PicZak3y_Val06)
        Controls.Add(PicZak3y_Val05)
        Controls.Add(PicZak3y_Val04)
        Controls.Add(PicZak3y_Val03)
        Controls.Add(PicZak3y_Val02)
        Controls.Add(PicZak3y_Val01)
        Controls.Add(PicZbak5b_y)
        Controls.Add(PicZbak5b)
        Controls.Add(PicHahenen_0_7)
        Controls.Add(PicMyshot1ygy)
        Controls.Add(PicZak3y_Val00)
        Controls.Add(PicZak3y_Bkf00)
        Controls.Add(PicZak3y)
        Controls.Add(PicJikiSuu123)
        Controls.Add(PicJiki03_Shot3_7_Stf00)
        Controls.Add(PicJiki03_Shot3_7)
        Controls.Add(PicJiki02_Shot2_7_Stf00)
        Controls.Add(PicJiki02_Shot2_7)
        Controls.Add(PicJiki01_Shot1_7_Stf00)
        Controls.Add(PicJiki01_Shot1_7)
        Controls.Add(PicBack4_0_0_O_B01)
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
        Controls.Add(PicBack4_0_0_Bou02)
        Controls.Add(PicBack4_0_0_Bou01)
        Controls.Add(PicJiki01_Shot1_4_Stf00)
        Controls.Add(PicJiki01_Shot1_4)
        Controls.Add(PicBack4_0_0_O_B00)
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
        Controls.Add(PicBack3_0_0_Wd01)
        Controls.Add(PicBack3_0_0_Wu01)
        Controls.Add(PicBack3_0_0_Wd00)
        Controls.Add(PicBack3_0_0_Wu00)
        Controls.Add(PicJiki03_Shot3_1_Stf00)
        Controls.Add(PicJiki03_Shot3_1)
        Controls.Add(PicJiki02_Shot2_1_Stf00)
        Controls.Add(PicJiki02_Shot2_1)
        Controls.Add(PicJiki01_Shot1_1_Stf00)
        Controls.Add(PicJiki01_Shot1_1)
        Controls.Add(PicJiki03_Bkf01)
        Controls.Add(PicJiki03t)
        Controls.Add(PicJiki03)
        Controls.Add(PicJiki02_Bkf01)
        Controls.Add(PicJiki02t)
        Controls.Add(PicJiki02)
        Controls.Add(PicJiki01_Bkf01)
        Controls.Add(PicJiki01t)
        Controls.Add(PicJiki01)
        Controls.Add(PicBack0_0_0)
        Controls.Add(PicTitleCg02)
        Controls.Add(PicTitleCg03)
        Controls.Add(PicTitleCg01)
        Controls.Add(PicTitleCg00)
        DoubleBuffered = True
        KeyPreview = True
        Name = "Form1"
        StartPosition = FormStartPosition.CenterScreen
        Text = "LASER FLIGHT BATTLER VB2022 FENNEFEN GAME WORLD -3 STAGE TRIAL EDITION-"
        CType(PicTitleCg00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitleCg01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitleCg03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitleCg02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack0_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01t, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Bkf01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02t, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Bkf01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03t, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Bkf01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_1_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_1_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_1_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack3_0_0_Wu00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack3_0_0_Wd00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack3_0_0_Wu01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack3_0_0_Wd01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_2_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_2_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_2_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_3_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_3_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_3_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack4_0_0_O_B00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_4_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack4_0_0_Bou01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack4_0_0_Bou02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_4_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_4_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_5_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_5_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_5_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_6_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_6_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_6_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack4_0_0_O_B01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_7_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_7_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_7_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSuu123, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).EndInit()
        CType(PicHahenen_0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b_y, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Val04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Val05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak3y_Val06, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_0_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_0_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_0_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_0_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_2_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_0_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_4_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_2_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_7_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_3_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_2_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_7_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_2_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_0_Op0_1_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs0_4_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs1_0_Op1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs1_1_Op1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt3_Sfs1_0_Op1_0_Bkf00, ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
