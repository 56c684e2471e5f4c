Partial Public Class Form1
    Inherits Form

    'メモ: 以下のプロシージャは、Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        '
        'PicSt3_Sfs1_0_Val03
        '
        Me.PicSt3_Sfs1_0_Val03.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs1_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_0_Val03.TabIndex = 135
        Me.PicSt3_Sfs1_0_Val03.TabStop = False
        Me.PicSt3_Sfs1_0_Val03.Visible = False
        '
        'PicSt3_Sfs1_1_Val02
        '
        Me.PicSt3_Sfs1_1_Val02.Location = New System.Drawing.Point(783, 78)
        Me.PicSt3_Sfs1_1_Val02.Name = "PicSt3_Sfs1_1_Val02"
        Me.PicSt3_Sfs1_1_Val02.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs1_1_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_1_Val02.TabIndex = 136
        Me.PicSt3_Sfs1_1_Val02.TabStop = False
        Me.PicSt3_Sfs1_1_Val02.Visible = False
        '
        'PicSt3_Sfs1_0_Val04
        '
        Me.PicSt3_Sfs1_0_Val04.Location = New System.Drawing.Point(806, 78)
        Me.PicSt3_Sfs1_0_Val04.Name = "PicSt3_Sfs1_0_Val04"
        Me.PicSt3_Sfs1_0_Val04.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs1_0_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_0_Val04.TabIndex = 137
        Me.PicSt3_Sfs1_0_Val04.TabStop = False
        Me.PicSt3_Sfs1_0_Val04.Visible = False
        '
        'PicSt3_Sfs1_0_Val05
        '
        Me.PicSt3_Sfs1_0_Val05.Location = New System.Drawing.Point(829, 78)
        Me.PicSt3_Sfs1_0_Val05.Name = "PicSt3_Sfs1_0_Val05"
        Me.PicSt3_Sfs1_0_Val05.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs1_0_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_0_Val05.TabIndex = 138
        Me.PicSt3_Sfs1_0_Val05.TabStop = False
        Me.PicSt3_Sfs1_0_Val05.Visible = False
        '
        'PicSt3_Sfs1_6_Val00
        '
        Me.PicSt3_Sfs1_6_Val00.Location = New System.Drawing.Point(852, 78)
        Me.PicSt3_Sfs1_6_Val00.Name = "PicSt3_Sfs1_6_Val00"
        Me.PicSt3_Sfs1_6_Val00.Size = New System.Drawing.Size(14, 17)
        Me.PicSt3_Sfs1_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs1_6_Val00.TabIndex = 139
        Me.PicSt3_Sfs1_6_Val00.TabStop = False
        Me.PicSt3_Sfs1_6_Val00.Visible = False
        '
        'Bw_U_V1_Val2_0_0
        '
        Me.Bw_U_V1_Val2_0_0.Location = New System.Drawing.Point(872, 78)
        Me.Bw_U_V1_Val2_0_0.Name = "Bw_U_V1_Val2_0_0"
        Me.Bw_U_V1_Val2_0_0.Size = New System.Drawing.Size(16, 17)
        Me.Bw_U_V1_Val2_0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bw_U_V1_Val2_0_0.TabIndex = 140
        Me.Bw_U_V1_Val2_0_0.TabStop = False
        Me.Bw_U_V1_Val2_0_0.Visible = False
        '
        'PicSt3_J03_Robo00
        '
        Me.PicSt3_J03_Robo00.Location = New System.Drawing.Point(894, 78)
        Me.PicSt3_J03_Robo00.Name = "PicSt3_J03_Robo00"
        Me.PicSt3_J03_Robo00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_J03_Robo00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00.TabIndex = 141
        Me.PicSt3_J03_Robo00.TabStop = False
        Me.PicSt3_J03_Robo00.Visible = False
        '
        'PicSt3_J03_Robo01
        '
        Me.PicSt3_J03_Robo01.Location = New System.Drawing.Point(916, 78)
        Me.PicSt3_J03_Robo01.Name = "PicSt3_J03_Robo01"
        Me.PicSt3_J03_Robo01.Size = New System.Drawing.Size(14, 17)
        Me.PicSt3_J03_Robo01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo01.TabIndex = 142
        Me.PicSt3_J03_Robo01.TabStop = False
        Me.PicSt3_J03_Robo01.Visible = False
        '
        'PicSt3_J03_Robo01_Bkf00
        '
        Me.PicSt3_J03_Robo01_Bkf00.Location = New System.Drawing.Point(936, 78)
        Me.PicSt3_J03_Robo01_Bkf00.Name = "PicSt3_J03_Robo01_Bkf00"
        Me.PicSt3_J03_Robo01_Bkf00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_J03_Robo01_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo01_Bkf00.TabIndex = 143
        Me.PicSt3_J03_Robo01_Bkf00.TabStop = False
        Me.PicSt3_J03_Robo01_Bkf00.Visible = False
        '
        'PicSt3_J03_Robo00_Val00
        '
        Me.PicSt3_J03_Robo00_Val00.Location = New System.Drawing.Point(958, 78)
        Me.PicSt3_J03_Robo00_Val00.Name = "PicSt3_J03_Robo00_Val00"
        Me.PicSt3_J03_Robo00_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_J03_Robo00_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val00.TabIndex = 144
        Me.PicSt3_J03_Robo00_Val00.TabStop = False
        Me.PicSt3_J03_Robo00_Val00.Visible = False
        '
        'PicSt3_J03_Robo00_Val01
        '
        Me.PicSt3_J03_Robo00_Val01.Location = New System.Drawing.Point(981, 78)
        Me.PicSt3_J03_Robo00_Val01.Name = "PicSt3_J03_Robo00_Val01"
        Me.PicSt3_J03_Robo00_Val01.Size = New System.Drawing.Size(14, 17)
        Me.PicSt3_J03_Robo00_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val01.TabIndex = 145
        Me.PicSt3_J03_Robo00_Val01.TabStop = False
        Me.PicSt3_J03_Robo00_Val01.Visible = False
        '
        'PicSt3_J03_Robo00_Val02
        '
        Me.PicSt3_J03_Robo00_Val02.Location = New System.Drawing.Point(1001, 78)
        Me.PicSt3_J03_Robo00_Val02.Name = "PicSt3_J03_Robo00_Val02"
        Me.PicSt3_J03_Robo00_Val02.Size = New System.Drawing.Size(14, 17)
        Me.PicSt3_J03_Robo00_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val02.TabIndex = 146
        Me.PicSt3_J03_Robo00_Val02.TabStop = False
        Me.PicSt3_J03_Robo00_Val02.Visible = False
        '
        'PicSt3_J03_Robo00_Val03
        '
        Me.PicSt3_J03_Robo00_Val03.Location = New System.Drawing.Point(1021, 78)
        Me.PicSt3_J03_Robo00_Val03.Name = "PicSt3_J03_Robo00_Val03"
        Me.PicSt3_J03_Robo00_Val03.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_J03_Robo00_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val03.TabIndex = 147
        Me.PicSt3_J03_Robo00_Val03.TabStop = False
        Me.PicSt3_J03_Robo00_Val03.Visible = False
        '
        'PicSt3_J03_Robo00_Val04
        '
        Me.PicSt3_J03_Robo00_Val04.Location = New System.Drawing.Point(1043, 78)
        Me.PicSt3_J03_Robo00_Val04.Name = "PicSt3_J03_Robo00_Val04"
        Me.PicSt3_J03_Robo00_Val04.Size = New System.Drawing.Size(15, 17)
        Me.PicSt3_J03_Robo00_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val04.TabIndex = 148
        Me.PicSt3_J03_Robo00_Val04.TabStop = False
        Me.PicSt3_J03_Robo00_Val04.Visible = False
        '
        'PicSt3_S03_Robo0_0
        '
        Me.PicSt3_S03_Robo0_0.Location = New System.Drawing.Point(1064, 78)
        Me.PicSt3_S03_Robo0_0.Name = "PicSt3_S03_Robo0_0"
        Me.PicSt3_S03_Robo0_0.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_S03_Robo0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_0.TabIndex = 149
        Me.PicSt3_S03_Robo0_0.TabStop = False
        Me.PicSt3_S03_Robo0_0.Visible = False
        '
        'PicSt3_S03_Robo0_1
        '
        Me.PicSt3_S03_Robo0_1.Location = New System.Drawing.Point(1087, 78)
        Me.PicSt3_S03_Robo0_1.Name = "PicSt3_S03_Robo0_1"
        Me.PicSt3_S03_Robo0_1.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_S03_Robo0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_1.TabIndex = 150
        Me.PicSt3_S03_Robo0_1.TabStop = False
        Me.PicSt3_S03_Robo0_1.Visible = False
        '
        'PicSt3_S03_Robo0_2
        '
        Me.PicSt3_S03_Robo0_2.Location = New System.Drawing.Point(1111, 78)
        Me.PicSt3_S03_Robo0_2.Name = "PicSt3_S03_Robo0_2"
        Me.PicSt3_S03_Robo0_2.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_S03_Robo0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_2.TabIndex = 151
        Me.PicSt3_S03_Robo0_2.TabStop = False
        Me.PicSt3_S03_Robo0_2.Visible = False
        '
        'PicSt3_S03_Robo0_3
        '
        Me.PicSt3_S03_Robo0_3.Location = New System.Drawing.Point(1135, 78)
        Me.PicSt3_S03_Robo0_3.Name = "PicSt3_S03_Robo0_3"
        Me.PicSt3_S03_Robo0_3.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_S03_Robo0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_3.TabIndex = 152
        Me.PicSt3_S03_Robo0_3.TabStop = False
        Me.PicSt3_S03_Robo0_3.Visible = False
        '
        'PicSt3_S03_Robo0_4
        '
        Me.PicSt3_S03_Robo0_4.Location = New System.Drawing.Point(-1, 101)
        Me.PicSt3_S03_Robo0_4.Name = "PicSt3_S03_Robo0_4"
        Me.PicSt3_S03_Robo0_4.Size = New System.Drawing.Size(21, 17)
        Me.PicSt3_S03_Robo0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_4.TabIndex = 153
        Me.PicSt3_S03_Robo0_4.TabStop = False
        Me.PicSt3_S03_Robo0_4.Visible = False
        '
        'PicSt3_S03_Robo0_5
        '
        Me.PicSt3_S03_Robo0_5.Location = New System.Drawing.Point(26, 101)
        Me.PicSt3_S03_Robo0_5.Name = "PicSt3_S03_Robo0_5"
        Me.PicSt3_S03_Robo0_5.Size = New System.Drawing.Size(20, 17)
        Me.PicSt3_S03_Robo0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_5.TabIndex = 154
        Me.PicSt3_S03_Robo0_5.TabStop = False
        Me.PicSt3_S03_Robo0_5.Visible = False
        '
        'PicSt3_S03_Robo0_6
        '
        Me.PicSt3_S03_Robo0_6.Location = New System.Drawing.Point(52, 101)
        Me.PicSt3_S03_Robo0_6.Name = "PicSt3_S03_Robo0_6"
        Me.PicSt3_S03_Robo0_6.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_S03_Robo0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_6.TabIndex = 155
        Me.PicSt3_S03_Robo0_6.TabStop = False
        Me.PicSt3_S03_Robo0_6.Visible = False
        '
        'PicSt3_S03_Robo0_7
        '
        Me.PicSt3_S03_Robo0_7.Location = New System.Drawing.Point(76, 101)
        Me.PicSt3_S03_Robo0_7.Name = "PicSt3_S03_Robo0_7"
        Me.PicSt3_S03_Robo0_7.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_S03_Robo0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_7.TabIndex = 156
        Me.PicSt3_S03_Robo0_7.TabStop = False
        Me.PicSt3_S03_Robo0_7.Visible = False
        '
        'PicSt3_S03_Robo0_2_Bkf00
        '
        Me.PicSt3_S03_Robo0_2_Bkf00.Location = New System.Drawing.Point(99, 101)
        Me.PicSt3_S03_Robo0_2_Bkf00.Name = "PicSt3_S03_Robo0_2_Bkf00"
        Me.PicSt3_S03_Robo0_2_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_S03_Robo0_2_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_2_Bkf00.TabIndex = 157
        Me.PicSt3_S03_Robo0_2_Bkf00.TabStop = False
        Me.PicSt3_S03_Robo0_2_Bkf00.Visible = False
        '
        'PicSt3_S03_Robo0_6_Val00
        '
        Me.PicSt3_S03_Robo0_6_Val00.Location = New System.Drawing.Point(122, 101)
        Me.PicSt3_S03_Robo0_6_Val00.Name = "PicSt3_S03_Robo0_6_Val00"
        Me.PicSt3_S03_Robo0_6_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_S03_Robo0_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_6_Val00.TabIndex = 158
        Me.PicSt3_S03_Robo0_6_Val00.TabStop = False
        Me.PicSt3_S03_Robo0_6_Val00.Visible = False
        '
        'PicSt3_S03_Robo0_6_Val01
        '
        Me.PicSt3_S03_Robo0_6_Val01.Location = New System.Drawing.Point(146, 101)
        Me.PicSt3_S03_Robo0_6_Val01.Name = "PicSt3_S03_Robo0_6_Val01"
        Me.PicSt3_S03_Robo0_6_Val01.Size = New System.Drawing.Size(19, 17)
        Me.PicSt3_S03_Robo0_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_6_Val01.TabIndex = 159
        Me.PicSt3_S03_Robo0_6_Val01.TabStop = False
        Me.PicSt3_S03_Robo0_6_Val01.Visible = False
        '
        'PicSt3_J03_Robo00_Val05
        '
        Me.PicSt3_J03_Robo00_Val05.Location = New System.Drawing.Point(171, 101)
        Me.PicSt3_J03_Robo00_Val05.Name = "PicSt3_J03_Robo00_Val05"
        Me.PicSt3_J03_Robo00_Val05.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_J03_Robo00_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val05.TabIndex = 160
        Me.PicSt3_J03_Robo00_Val05.TabStop = False
        Me.PicSt3_J03_Robo00_Val05.Visible = False
        '
        'PicSt3_J03_Robo00_Val06
        '
        Me.PicSt3_J03_Robo00_Val06.Location = New System.Drawing.Point(195, 101)
        Me.PicSt3_J03_Robo00_Val06.Name = "PicSt3_J03_Robo00_Val06"
        Me.PicSt3_J03_Robo00_Val06.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_J03_Robo00_Val06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val06.TabIndex = 161
        Me.PicSt3_J03_Robo00_Val06.TabStop = False
        Me.PicSt3_J03_Robo00_Val06.Visible = False
        '
        'PicSt3_J03_Robo00_Val07
        '
        Me.PicSt3_J03_Robo00_Val07.Location = New System.Drawing.Point(218, 101)
        Me.PicSt3_J03_Robo00_Val07.Name = "PicSt3_J03_Robo00_Val07"
        Me.PicSt3_J03_Robo00_Val07.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_J03_Robo00_Val07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val07.TabIndex = 162
        Me.PicSt3_J03_Robo00_Val07.TabStop = False
        Me.PicSt3_J03_Robo00_Val07.Visible = False
        '
        'PicSt3_S03_Robo0_3_Val00
        '
        Me.PicSt3_S03_Robo0_3_Val00.Location = New System.Drawing.Point(242, 101)
        Me.PicSt3_S03_Robo0_3_Val00.Name = "PicSt3_S03_Robo0_3_Val00"
        Me.PicSt3_S03_Robo0_3_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_S03_Robo0_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_3_Val00.TabIndex = 163
        Me.PicSt3_S03_Robo0_3_Val00.TabStop = False
        Me.PicSt3_S03_Robo0_3_Val00.Visible = False
        '
        'PicSt3_S03_Robo0_5_Val00
        '
        Me.PicSt3_S03_Robo0_5_Val00.Location = New System.Drawing.Point(266, 101)
        Me.PicSt3_S03_Robo0_5_Val00.Name = "PicSt3_S03_Robo0_5_Val00"
        Me.PicSt3_S03_Robo0_5_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_S03_Robo0_5_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_5_Val00.TabIndex = 164
        Me.PicSt3_S03_Robo0_5_Val00.TabStop = False
        Me.PicSt3_S03_Robo0_5_Val00.Visible = False
        '
        'PicSt3_S03_Robo0_5_Val01
        '
        Me.PicSt3_S03_Robo0_5_Val01.Location = New System.Drawing.Point(288, 101)
        Me.PicSt3_S03_Robo0_5_Val01.Name = "PicSt3_S03_Robo0_5_Val01"
        Me.PicSt3_S03_Robo0_5_Val01.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_S03_Robo0_5_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_5_Val01.TabIndex = 165
        Me.PicSt3_S03_Robo0_5_Val01.TabStop = False
        Me.PicSt3_S03_Robo0_5_Val01.Visible = False
        '
        'PicSt3_S03_Robo0_3_Val01
        '
        Me.PicSt3_S03_Robo0_3_Val01.Location = New System.Drawing.Point(311, 101)
        Me.PicSt3_S03_Robo0_3_Val01.Name = "PicSt3_S03_Robo0_3_Val01"
        Me.PicSt3_S03_Robo0_3_Val01.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_S03_Robo0_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_3_Val01.TabIndex = 166
        Me.PicSt3_S03_Robo0_3_Val01.TabStop = False
        Me.PicSt3_S03_Robo0_3_Val01.Visible = False
        '
        'PicSt3_S03_Robo0_2_Val00
        '
        Me.PicSt3_S03_Robo0_2_Val00.Location = New System.Drawing.Point(333, 101)
        Me.PicSt3_S03_Robo0_2_Val00.Name = "PicSt3_S03_Robo0_2_Val00"
        Me.PicSt3_S03_Robo0_2_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_S03_Robo0_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_2_Val00.TabIndex = 167
        Me.PicSt3_S03_Robo0_2_Val00.TabStop = False
        Me.PicSt3_S03_Robo0_2_Val00.Visible = False
        '
        'PicSt3_S03_Robo0_2_Val01
        '
        Me.PicSt3_S03_Robo0_2_Val01.Location = New System.Drawing.Point(355, 101)
        Me.PicSt3_S03_Robo0_2_Val01.Name = "PicSt3_S03_Robo0_2_Val01"
        Me.PicSt3_S03_Robo0_2_Val01.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_S03_Robo0_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_2_Val01.TabIndex = 168
        Me.PicSt3_S03_Robo0_2_Val01.TabStop = False
        Me.PicSt3_S03_Robo0_2_Val01.Visible = False
        '
        'PicSt3_S03_Robo0_2_Val02
        '
        Me.PicSt3_S03_Robo0_2_Val02.Location = New System.Drawing.Point(377, 101)
        Me.PicSt3_S03_Robo0_2_Val02.Name = "PicSt3_S03_Robo0_2_Val02"
        Me.PicSt3_S03_Robo0_2_Val02.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_S03_Robo0_2_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_2_Val02.TabIndex = 169
        Me.PicSt3_S03_Robo0_2_Val02.TabStop = False
        Me.PicSt3_S03_Robo0_2_Val02.Visible = False
        '
        'PicSt3_S03_Robo0_7_Val00
        '
        Me.PicSt3_S03_Robo0_7_Val00.Location = New System.Drawing.Point(399, 101)
        Me.PicSt3_S03_Robo0_7_Val00.Name = "PicSt3_S03_Robo0_7_Val00"
        Me.PicSt3_S03_Robo0_7_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_S03_Robo0_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_S03_Robo0_7_Val00.TabIndex = 170
        Me.PicSt3_S03_Robo0_7_Val00.TabStop = False
        Me.PicSt3_S03_Robo0_7_Val00.Visible = False
        '
        'PicSt3_J03_Robo01_Val00
        '
        Me.PicSt3_J03_Robo01_Val00.Location = New System.Drawing.Point(422, 101)
        Me.PicSt3_J03_Robo01_Val00.Name = "PicSt3_J03_Robo01_Val00"
        Me.PicSt3_J03_Robo01_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_J03_Robo01_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo01_Val00.TabIndex = 171
        Me.PicSt3_J03_Robo01_Val00.TabStop = False
        Me.PicSt3_J03_Robo01_Val00.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0
        '
        Me.PicSt3_Sfs2_0_Op2_0.Location = New System.Drawing.Point(445, 101)
        Me.PicSt3_Sfs2_0_Op2_0.Name = "PicSt3_Sfs2_0_Op2_0"
        Me.PicSt3_Sfs2_0_Op2_0.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Sfs2_0_Op2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0.TabIndex = 172
        Me.PicSt3_Sfs2_0_Op2_0.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0_Bkf00
        '
        Me.PicSt3_Sfs2_0_Op2_0_Bkf00.Location = New System.Drawing.Point(469, 101)
        Me.PicSt3_Sfs2_0_Op2_0_Bkf00.Name = "PicSt3_Sfs2_0_Op2_0_Bkf00"
        Me.PicSt3_Sfs2_0_Op2_0_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs2_0_Op2_0_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0_Bkf00.TabIndex = 173
        Me.PicSt3_Sfs2_0_Op2_0_Bkf00.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0_Bkf00.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0_Val00
        '
        Me.PicSt3_Sfs2_0_Op2_0_Val00.Location = New System.Drawing.Point(492, 101)
        Me.PicSt3_Sfs2_0_Op2_0_Val00.Name = "PicSt3_Sfs2_0_Op2_0_Val00"
        Me.PicSt3_Sfs2_0_Op2_0_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs2_0_Op2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0_Val00.TabIndex = 174
        Me.PicSt3_Sfs2_0_Op2_0_Val00.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0_Val00.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0_Val01
        '
        Me.PicSt3_Sfs2_0_Op2_0_Val01.Location = New System.Drawing.Point(515, 101)
        Me.PicSt3_Sfs2_0_Op2_0_Val01.Name = "PicSt3_Sfs2_0_Op2_0_Val01"
        Me.PicSt3_Sfs2_0_Op2_0_Val01.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Sfs2_0_Op2_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0_Val01.TabIndex = 175
        Me.PicSt3_Sfs2_0_Op2_0_Val01.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0_Val01.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0_Val02
        '
        Me.PicSt3_Sfs2_0_Op2_0_Val02.Location = New System.Drawing.Point(539, 101)
        Me.PicSt3_Sfs2_0_Op2_0_Val02.Name = "PicSt3_Sfs2_0_Op2_0_Val02"
        Me.PicSt3_Sfs2_0_Op2_0_Val02.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Sfs2_0_Op2_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0_Val02.TabIndex = 176
        Me.PicSt3_Sfs2_0_Op2_0_Val02.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0_Val02.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0_Val03
        '
        Me.PicSt3_Sfs2_0_Op2_0_Val03.Location = New System.Drawing.Point(563, 101)
        Me.PicSt3_Sfs2_0_Op2_0_Val03.Name = "PicSt3_Sfs2_0_Op2_0_Val03"
        Me.PicSt3_Sfs2_0_Op2_0_Val03.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Sfs2_0_Op2_0_Val03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0_Val03.TabIndex = 177
        Me.PicSt3_Sfs2_0_Op2_0_Val03.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0_Val03.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0_Val04
        '
        Me.PicSt3_Sfs2_0_Op2_0_Val04.Location = New System.Drawing.Point(587, 101)
        Me.PicSt3_Sfs2_0_Op2_0_Val04.Name = "PicSt3_Sfs2_0_Op2_0_Val04"
        Me.PicSt3_Sfs2_0_Op2_0_Val04.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_0_Op2_0_Val04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0_Val04.TabIndex = 178
        Me.PicSt3_Sfs2_0_Op2_0_Val04.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0_Val04.Visible = False
        '
        'PicSt3_Sfs2_0_Op2_0_Val05
        '
        Me.PicSt3_Sfs2_0_Op2_0_Val05.Location = New System.Drawing.Point(609, 101)
        Me.PicSt3_Sfs2_0_Op2_0_Val05.Name = "PicSt3_Sfs2_0_Op2_0_Val05"
        Me.PicSt3_Sfs2_0_Op2_0_Val05.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_0_Op2_0_Val05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Op2_0_Val05.TabIndex = 179
        Me.PicSt3_Sfs2_0_Op2_0_Val05.TabStop = False
        Me.PicSt3_Sfs2_0_Op2_0_Val05.Visible = False
        '
        'PicSt3_Sfs2_0
        '
        Me.PicSt3_Sfs2_0.Location = New System.Drawing.Point(631, 101)
        Me.PicSt3_Sfs2_0.Name = "PicSt3_Sfs2_0"
        Me.PicSt3_Sfs2_0.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0.TabIndex = 180
        Me.PicSt3_Sfs2_0.TabStop = False
        Me.PicSt3_Sfs2_0.Visible = False
        '
        'PicSt3_Sfs2_1
        '
        Me.PicSt3_Sfs2_1.Location = New System.Drawing.Point(653, 101)
        Me.PicSt3_Sfs2_1.Name = "PicSt3_Sfs2_1"
        Me.PicSt3_Sfs2_1.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_1.TabIndex = 181
        Me.PicSt3_Sfs2_1.TabStop = False
        Me.PicSt3_Sfs2_1.Visible = False
        '
        'PicSt3_Sfs2_2
        '
        Me.PicSt3_Sfs2_2.Location = New System.Drawing.Point(675, 101)
        Me.PicSt3_Sfs2_2.Name = "PicSt3_Sfs2_2"
        Me.PicSt3_Sfs2_2.Size = New System.Drawing.Size(15, 17)
        Me.PicSt3_Sfs2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_2.TabIndex = 182
        Me.PicSt3_Sfs2_2.TabStop = False
        Me.PicSt3_Sfs2_2.Visible = False
        '
        'PicSt3_Sfs2_3
        '
        Me.PicSt3_Sfs2_3.Location = New System.Drawing.Point(696, 101)
        Me.PicSt3_Sfs2_3.Name = "PicSt3_Sfs2_3"
        Me.PicSt3_Sfs2_3.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_3.TabIndex = 183
        Me.PicSt3_Sfs2_3.TabStop = False
        Me.PicSt3_Sfs2_3.Visible = False
        '
        'PicSt3_Sfs2_4
        '
        Me.PicSt3_Sfs2_4.Location = New System.Drawing.Point(718, 101)
        Me.PicSt3_Sfs2_4.Name = "PicSt3_Sfs2_4"
        Me.PicSt3_Sfs2_4.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_4.TabIndex = 184
        Me.PicSt3_Sfs2_4.TabStop = False
        Me.PicSt3_Sfs2_4.Visible = False
        '
        'PicSt3_Sfs2_5
        '
        Me.PicSt3_Sfs2_5.Location = New System.Drawing.Point(740, 101)
        Me.PicSt3_Sfs2_5.Name = "PicSt3_Sfs2_5"
        Me.PicSt3_Sfs2_5.Size = New System.Drawing.Size(15, 17)
        Me.PicSt3_Sfs2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_5.TabIndex = 185
        Me.PicSt3_Sfs2_5.TabStop = False
        Me.PicSt3_Sfs2_5.Visible = False
        '
        'PicSt3_Sfs2_6
        '
        Me.PicSt3_Sfs2_6.Location = New System.Drawing.Point(761, 101)
        Me.PicSt3_Sfs2_6.Name = "PicSt3_Sfs2_6"
        Me.PicSt3_Sfs2_6.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_6.TabIndex = 186
        Me.PicSt3_Sfs2_6.TabStop = False
        Me.PicSt3_Sfs2_6.Visible = False
        '
        'PicSt3_Sfs2_7
        '
        Me.PicSt3_Sfs2_7.Location = New System.Drawing.Point(783, 101)
        Me.PicSt3_Sfs2_7.Name = "PicSt3_Sfs2_7"
        Me.PicSt3_Sfs2_7.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs2_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_7.TabIndex = 187
        Me.PicSt3_Sfs2_7.TabStop = False
        Me.PicSt3_Sfs2_7.Visible = False
        '
        'PicSt3_Sfs2_1_Bkf00
        '
        Me.PicSt3_Sfs2_1_Bkf00.Location = New System.Drawing.Point(806, 101)
        Me.PicSt3_Sfs2_1_Bkf00.Name = "PicSt3_Sfs2_1_Bkf00"
        Me.PicSt3_Sfs2_1_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs2_1_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_1_Bkf00.TabIndex = 188
        Me.PicSt3_Sfs2_1_Bkf00.TabStop = False
        Me.PicSt3_Sfs2_1_Bkf00.Visible = False
        '
        'PicSt3_Sfs2_7_Val00
        '
        Me.PicSt3_Sfs2_7_Val00.Location = New System.Drawing.Point(829, 101)
        Me.PicSt3_Sfs2_7_Val00.Name = "PicSt3_Sfs2_7_Val00"
        Me.PicSt3_Sfs2_7_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_7_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_7_Val00.TabIndex = 189
        Me.PicSt3_Sfs2_7_Val00.TabStop = False
        Me.PicSt3_Sfs2_7_Val00.Visible = False
        '
        'PicSt3_Sfs2_7_Val01
        '
        Me.PicSt3_Sfs2_7_Val01.Location = New System.Drawing.Point(851, 101)
        Me.PicSt3_Sfs2_7_Val01.Name = "PicSt3_Sfs2_7_Val01"
        Me.PicSt3_Sfs2_7_Val01.Size = New System.Drawing.Size(15, 17)
        Me.PicSt3_Sfs2_7_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_7_Val01.TabIndex = 190
        Me.PicSt3_Sfs2_7_Val01.TabStop = False
        Me.PicSt3_Sfs2_7_Val01.Visible = False
        '
        'PicSt3_Sfs2_7_Val02
        '
        Me.PicSt3_Sfs2_7_Val02.Location = New System.Drawing.Point(872, 101)
        Me.PicSt3_Sfs2_7_Val02.Name = "PicSt3_Sfs2_7_Val02"
        Me.PicSt3_Sfs2_7_Val02.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_7_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_7_Val02.TabIndex = 191
        Me.PicSt3_Sfs2_7_Val02.TabStop = False
        Me.PicSt3_Sfs2_7_Val02.Visible = False
        '
        'PicSt3_Sfs2_6_Val00
        '
        Me.PicSt3_Sfs2_6_Val00.Location = New System.Drawing.Point(894, 101)
        Me.PicSt3_Sfs2_6_Val00.Name = "PicSt3_Sfs2_6_Val00"
        Me.PicSt3_Sfs2_6_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_6_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_6_Val00.TabIndex = 192
        Me.PicSt3_Sfs2_6_Val00.TabStop = False
        Me.PicSt3_Sfs2_6_Val00.Visible = False
        '
        'PicSt3_Sfs2_6_Val01
        '
        Me.PicSt3_Sfs2_6_Val01.Location = New System.Drawing.Point(916, 101)
        Me.PicSt3_Sfs2_6_Val01.Name = "PicSt3_Sfs2_6_Val01"
        Me.PicSt3_Sfs2_6_Val01.Size = New System.Drawing.Size(14, 17)
        Me.PicSt3_Sfs2_6_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_6_Val01.TabIndex = 193
        Me.PicSt3_Sfs2_6_Val01.TabStop = False
        Me.PicSt3_Sfs2_6_Val01.Visible = False
        '
        'PicSt3_Sfs2_4_Val00
        '
        Me.PicSt3_Sfs2_4_Val00.Location = New System.Drawing.Point(936, 101)
        Me.PicSt3_Sfs2_4_Val00.Name = "PicSt3_Sfs2_4_Val00"
        Me.PicSt3_Sfs2_4_Val00.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_4_Val00.TabIndex = 194
        Me.PicSt3_Sfs2_4_Val00.TabStop = False
        Me.PicSt3_Sfs2_4_Val00.Visible = False
        '
        'PicSt3_Sfs2_2_Val00
        '
        Me.PicSt3_Sfs2_2_Val00.Location = New System.Drawing.Point(958, 101)
        Me.PicSt3_Sfs2_2_Val00.Name = "PicSt3_Sfs2_2_Val00"
        Me.PicSt3_Sfs2_2_Val00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs2_2_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_2_Val00.TabIndex = 195
        Me.PicSt3_Sfs2_2_Val00.TabStop = False
        Me.PicSt3_Sfs2_2_Val00.Visible = False
        '
        'PicSt3_Sfs2_1_Val00
        '
        Me.PicSt3_Sfs2_1_Val00.Location = New System.Drawing.Point(981, 101)
        Me.PicSt3_Sfs2_1_Val00.Name = "PicSt3_Sfs2_1_Val00"
        Me.PicSt3_Sfs2_1_Val00.Size = New System.Drawing.Size(14, 17)
        Me.PicSt3_Sfs2_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_1_Val00.TabIndex = 196
        Me.PicSt3_Sfs2_1_Val00.TabStop = False
        Me.PicSt3_Sfs2_1_Val00.Visible = False
        '
        'PicSt3_Sfs2_2_Val01
        '
        Me.PicSt3_Sfs2_2_Val01.Location = New System.Drawing.Point(1001, 101)
        Me.PicSt3_Sfs2_2_Val01.Name = "PicSt3_Sfs2_2_Val01"
        Me.PicSt3_Sfs2_2_Val01.Size = New System.Drawing.Size(14, 17)
        Me.PicSt3_Sfs2_2_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_2_Val01.TabIndex = 197
        Me.PicSt3_Sfs2_2_Val01.TabStop = False
        Me.PicSt3_Sfs2_2_Val01.Visible = False
        '
        'PicSt3_Sfs2_1_Val01
        '
        Me.PicSt3_Sfs2_1_Val01.Location = New System.Drawing.Point(1021, 101)
        Me.PicSt3_Sfs2_1_Val01.Name = "PicSt3_Sfs2_1_Val01"
        Me.PicSt3_Sfs2_1_Val01.Size = New System.Drawing.Size(16, 17)
        Me.PicSt3_Sfs2_1_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_1_Val01.TabIndex = 198
        Me.PicSt3_Sfs2_1_Val01.TabStop = False
        Me.PicSt3_Sfs2_1_Val01.Visible = False
        '
        'PicSt3_Sfs2_0_Val00
        '
        Me.PicSt3_Sfs2_0_Val00.Location = New System.Drawing.Point(1043, 101)
        Me.PicSt3_Sfs2_0_Val00.Name = "PicSt3_Sfs2_0_Val00"
        Me.PicSt3_Sfs2_0_Val00.Size = New System.Drawing.Size(15, 17)
        Me.PicSt3_Sfs2_0_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Val00.TabIndex = 199
        Me.PicSt3_Sfs2_0_Val00.TabStop = False
        Me.PicSt3_Sfs2_0_Val00.Visible = False
        '
        'PicSt3_Sfs2_0_Val01
        '
        Me.PicSt3_Sfs2_0_Val01.Location = New System.Drawing.Point(1064, 101)
        Me.PicSt3_Sfs2_0_Val01.Name = "PicSt3_Sfs2_0_Val01"
        Me.PicSt3_Sfs2_0_Val01.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Sfs2_0_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Val01.TabIndex = 200
        Me.PicSt3_Sfs2_0_Val01.TabStop = False
        Me.PicSt3_Sfs2_0_Val01.Visible = False
        '
        'PicSt3_Sfs2_0_Val02
        '
        Me.PicSt3_Sfs2_0_Val02.Location = New System.Drawing.Point(1087, 101)
        Me.PicSt3_Sfs2_0_Val02.Name = "PicSt3_Sfs2_0_Val02"
        Me.PicSt3_Sfs2_0_Val02.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Sfs2_0_Val02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_0_Val02.TabIndex = 201
        Me.PicSt3_Sfs2_0_Val02.TabStop = False
        Me.PicSt3_Sfs2_0_Val02.Visible = False
        '
        'PicSt3_Sfs2_3_Val01
        '
        Me.PicSt3_Sfs2_3_Val01.Location = New System.Drawing.Point(1111, 101)
        Me.PicSt3_Sfs2_3_Val01.Name = "PicSt3_Sfs2_3_Val01"
        Me.PicSt3_Sfs2_3_Val01.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Sfs2_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Sfs2_3_Val01.TabIndex = 202
        Me.PicSt3_Sfs2_3_Val01.TabStop = False
        Me.PicSt3_Sfs2_3_Val01.Visible = False
        '
        'PicSt3_Fbs0_0
        '
        Me.PicSt3_Fbs0_0.Location = New System.Drawing.Point(1135, 101)
        Me.PicSt3_Fbs0_0.Name = "PicSt3_Fbs0_0"
        Me.PicSt3_Fbs0_0.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Fbs0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_0.TabIndex = 203
        Me.PicSt3_Fbs0_0.TabStop = False
        Me.PicSt3_Fbs0_0.Visible = False
        '
        'PicSt3_Fbs0_1
        '
        Me.PicSt3_Fbs0_1.Location = New System.Drawing.Point(-1, 124)
        Me.PicSt3_Fbs0_1.Name = "PicSt3_Fbs0_1"
        Me.PicSt3_Fbs0_1.Size = New System.Drawing.Size(21, 17)
        Me.PicSt3_Fbs0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_1.TabIndex = 204
        Me.PicSt3_Fbs0_1.TabStop = False
        Me.PicSt3_Fbs0_1.Visible = False
        '
        'PicSt3_Fbs0_2
        '
        Me.PicSt3_Fbs0_2.Location = New System.Drawing.Point(26, 124)
        Me.PicSt3_Fbs0_2.Name = "PicSt3_Fbs0_2"
        Me.PicSt3_Fbs0_2.Size = New System.Drawing.Size(20, 17)
        Me.PicSt3_Fbs0_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_2.TabIndex = 205
        Me.PicSt3_Fbs0_2.TabStop = False
        Me.PicSt3_Fbs0_2.Visible = False
        '
        'PicSt3_Fbs0_3
        '
        Me.PicSt3_Fbs0_3.Location = New System.Drawing.Point(52, 124)
        Me.PicSt3_Fbs0_3.Name = "PicSt3_Fbs0_3"
        Me.PicSt3_Fbs0_3.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Fbs0_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_3.TabIndex = 206
        Me.PicSt3_Fbs0_3.TabStop = False
        Me.PicSt3_Fbs0_3.Visible = False
        '
        'PicSt3_Fbs0_4
        '
        Me.PicSt3_Fbs0_4.Location = New System.Drawing.Point(76, 124)
        Me.PicSt3_Fbs0_4.Name = "PicSt3_Fbs0_4"
        Me.PicSt3_Fbs0_4.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Fbs0_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_4.TabIndex = 207
        Me.PicSt3_Fbs0_4.TabStop = False
        Me.PicSt3_Fbs0_4.Visible = False
        '
        'PicSt3_Fbs0_5
        '
        Me.PicSt3_Fbs0_5.Location = New System.Drawing.Point(99, 124)
        Me.PicSt3_Fbs0_5.Name = "PicSt3_Fbs0_5"
        Me.PicSt3_Fbs0_5.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Fbs0_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_5.TabIndex = 208
        Me.PicSt3_Fbs0_5.TabStop = False
        Me.PicSt3_Fbs0_5.Visible = False
        '
        'PicSt3_Fbs0_6
        '
        Me.PicSt3_Fbs0_6.Location = New System.Drawing.Point(122, 124)
        Me.PicSt3_Fbs0_6.Name = "PicSt3_Fbs0_6"
        Me.PicSt3_Fbs0_6.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Fbs0_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_6.TabIndex = 209
        Me.PicSt3_Fbs0_6.TabStop = False
        Me.PicSt3_Fbs0_6.Visible = False
        '
        'PicSt3_Fbs0_7
        '
        Me.PicSt3_Fbs0_7.Location = New System.Drawing.Point(146, 124)
        Me.PicSt3_Fbs0_7.Name = "PicSt3_Fbs0_7"
        Me.PicSt3_Fbs0_7.Size = New System.Drawing.Size(19, 17)
        Me.PicSt3_Fbs0_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_7.TabIndex = 210
        Me.PicSt3_Fbs0_7.TabStop = False
        Me.PicSt3_Fbs0_7.Visible = False
        '
        'PicSt3_Fbs0_8
        '
        Me.PicSt3_Fbs0_8.Location = New System.Drawing.Point(171, 124)
        Me.PicSt3_Fbs0_8.Name = "PicSt3_Fbs0_8"
        Me.PicSt3_Fbs0_8.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Fbs0_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_8.TabIndex = 211
        Me.PicSt3_Fbs0_8.TabStop = False
        Me.PicSt3_Fbs0_8.Visible = False
        '
        'PicSt3_Fbs0_5_Bkf00
        '
        Me.PicSt3_Fbs0_5_Bkf00.Location = New System.Drawing.Point(195, 124)
        Me.PicSt3_Fbs0_5_Bkf00.Name = "PicSt3_Fbs0_5_Bkf00"
        Me.PicSt3_Fbs0_5_Bkf00.Size = New System.Drawing.Size(17, 17)
        Me.PicSt3_Fbs0_5_Bkf00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_5_Bkf00.TabIndex = 212
        Me.PicSt3_Fbs0_5_Bkf00.TabStop = False
        Me.PicSt3_Fbs0_5_Bkf00.Visible = False
        '
        'PicSt3_Fbs0_5_Bkf01
        '
        Me.PicSt3_Fbs0_5_Bkf01.Location = New System.Drawing.Point(218, 124)
        Me.PicSt3_Fbs0_5_Bkf01.Name = "PicSt3_Fbs0_5_Bkf01"
        Me.PicSt3_Fbs0_5_Bkf01.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Fbs0_5_Bkf01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_5_Bkf01.TabIndex = 213
        Me.PicSt3_Fbs0_5_Bkf01.TabStop = False
        Me.PicSt3_Fbs0_5_Bkf01.Visible = False
        '
        'PicSt3_Fbs0_3_Val00
        '
        Me.PicSt3_Fbs0_3_Val00.Location = New System.Drawing.Point(242, 124)
        Me.PicSt3_Fbs0_3_Val00.Name = "PicSt3_Fbs0_3_Val00"
        Me.PicSt3_Fbs0_3_Val00.Size = New System.Drawing.Size(18, 17)
        Me.PicSt3_Fbs0_3_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_3_Val00.TabIndex = 214
        Me.PicSt3_Fbs0_3_Val00.TabStop = False
        Me.PicSt3_Fbs0_3_Val00.Visible = False
        '
        'PicSt3_Fbs0_3_Val01
        '
        Me.PicSt3_Fbs0_3_Val01.Location = New System.Drawing.Point(266, 126)
        Me.PicSt3_Fbs0_3_Val01.Name = "PicSt3_Fbs0_3_Val01"
        Me.PicSt3_Fbs0_3_Val01.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Fbs0_3_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_3_Val01.TabIndex = 215
        Me.PicSt3_Fbs0_3_Val01.TabStop = False
        Me.PicSt3_Fbs0_3_Val01.Visible = False
        '
        'PicSt3_Fbs0_8_Val00
        '
        Me.PicSt3_Fbs0_8_Val00.Location = New System.Drawing.Point(288, 126)
        Me.PicSt3_Fbs0_8_Val00.Name = "PicSt3_Fbs0_8_Val00"
        Me.PicSt3_Fbs0_8_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Fbs0_8_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_8_Val00.TabIndex = 216
        Me.PicSt3_Fbs0_8_Val00.TabStop = False
        Me.PicSt3_Fbs0_8_Val00.Visible = False
        '
        'PicSt3_Fbs0_8_Val01
        '
        Me.PicSt3_Fbs0_8_Val01.Location = New System.Drawing.Point(311, 126)
        Me.PicSt3_Fbs0_8_Val01.Name = "PicSt3_Fbs0_8_Val01"
        Me.PicSt3_Fbs0_8_Val01.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Fbs0_8_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_8_Val01.TabIndex = 217
        Me.PicSt3_Fbs0_8_Val01.TabStop = False
        Me.PicSt3_Fbs0_8_Val01.Visible = False
        '
        'PicSt3_Fbs0_4_Val00
        '
        Me.PicSt3_Fbs0_4_Val00.Location = New System.Drawing.Point(333, 126)
        Me.PicSt3_Fbs0_4_Val00.Name = "PicSt3_Fbs0_4_Val00"
        Me.PicSt3_Fbs0_4_Val00.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Fbs0_4_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_4_Val00.TabIndex = 218
        Me.PicSt3_Fbs0_4_Val00.TabStop = False
        Me.PicSt3_Fbs0_4_Val00.Visible = False
        '
        'PicSt3_Fbs0_4_Val01
        '
        Me.PicSt3_Fbs0_4_Val01.Location = New System.Drawing.Point(355, 126)
        Me.PicSt3_Fbs0_4_Val01.Name = "PicSt3_Fbs0_4_Val01"
        Me.PicSt3_Fbs0_4_Val01.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_Fbs0_4_Val01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_4_Val01.TabIndex = 219
        Me.PicSt3_Fbs0_4_Val01.TabStop = False
        Me.PicSt3_Fbs0_4_Val01.Visible = False
        '
        'PicSt3_J03_Robo00_Val08
        '
        Me.PicSt3_J03_Robo00_Val08.Location = New System.Drawing.Point(377, 126)
        Me.PicSt3_J03_Robo00_Val08.Name = "PicSt3_J03_Robo00_Val08"
        Me.PicSt3_J03_Robo00_Val08.Size = New System.Drawing.Size(16, 15)
        Me.PicSt3_J03_Robo00_Val08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val08.TabIndex = 220
        Me.PicSt3_J03_Robo00_Val08.TabStop = False
        Me.PicSt3_J03_Robo00_Val08.Visible = False
        '
        'PicSt3_J03_Robo00_Val09
        '
        Me.PicSt3_J03_Robo00_Val09.Location = New System.Drawing.Point(399, 126)
        Me.PicSt3_J03_Robo00_Val09.Name = "PicSt3_J03_Robo00_Val09"
        Me.PicSt3_J03_Robo00_Val09.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_J03_Robo00_Val09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val09.TabIndex = 221
        Me.PicSt3_J03_Robo00_Val09.TabStop = False
        Me.PicSt3_J03_Robo00_Val09.Visible = False
        '
        'PicSt3_J03_Robo00_Val10
        '
        Me.PicSt3_J03_Robo00_Val10.Location = New System.Drawing.Point(422, 126)
        Me.PicSt3_J03_Robo00_Val10.Name = "PicSt3_J03_Robo00_Val10"
        Me.PicSt3_J03_Robo00_Val10.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_J03_Robo00_Val10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val10.TabIndex = 222
        Me.PicSt3_J03_Robo00_Val10.TabStop = False
        Me.PicSt3_J03_Robo00_Val10.Visible = False
        '
        'PicSt3_J03_Robo00_Val11
        '
        Me.PicSt3_J03_Robo00_Val11.Location = New System.Drawing.Point(445, 126)
        Me.PicSt3_J03_Robo00_Val11.Name = "PicSt3_J03_Robo00_Val11"
        Me.PicSt3_J03_Robo00_Val11.Size = New System.Drawing.Size(18, 15)
        Me.PicSt3_J03_Robo00_Val11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_J03_Robo00_Val11.TabIndex = 223
        Me.PicSt3_J03_Robo00_Val11.TabStop = False
        Me.PicSt3_J03_Robo00_Val11.Visible = False
        '
        'PicSt3_Fbs0_1_Val00
        '
        Me.PicSt3_Fbs0_1_Val00.Location = New System.Drawing.Point(469, 126)
        Me.PicSt3_Fbs0_1_Val00.Name = "PicSt3_Fbs0_1_Val00"
        Me.PicSt3_Fbs0_1_Val00.Size = New System.Drawing.Size(17, 15)
        Me.PicSt3_Fbs0_1_Val00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSt3_Fbs0_1_Val00.TabIndex = 224
        Me.PicSt3_Fbs0_1_Val00.TabStop = False
        Me.PicSt3_Fbs0_1_Val00.Visible = False
        '
        'PicScoreBana0_0
        '
        Me.PicScoreBana0_0.Location = New System.Drawing.Point(492, 126)
        Me.PicScoreBana0_0.Name = "PicScoreBana0_0"
        Me.PicScoreBana0_0.Size = New System.Drawing.Size(17, 15)
        Me.PicScoreBana0_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicScoreBana0_0.TabIndex = 225
        Me.PicScoreBana0_0.TabStop = False
        Me.PicScoreBana0_0.Visible = False
        '
        'PicScoreBana0_1
        '
        Me.PicScoreBana0_1.Location = New System.Drawing.Point(515, 126)
        Me.PicScoreBana0_1.Name = "PicScoreBana0_1"
        Me.PicScoreBana0_1.Size = New System.Drawing.Size(18, 15)
        Me.PicScoreBana0_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicScoreBana0_1.TabIndex = 226
        Me.PicScoreBana0_1.TabStop = False
        Me.PicScoreBana0_1.Visible = False
        '
        'PicLayerCg14_1
        '
        Me.PicLayerCg14_1.Location = New System.Drawing.Point(539, 126)
        Me.PicLayerCg14_1.Name = "PicLayerCg14_1"
        Me.PicLayerCg14_1.Size = New System.Drawing.Size(18, 15)
        Me.PicLayerCg14_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerCg14_1.TabIndex = 227
        Me.PicLayerCg14_1.TabStop = False
        Me.PicLayerCg14_1.Visible = False
        '
        'PicLayerCg14_2
        '
        Me.PicLayerCg14_2.Location = New System.Drawing.Point(563, 124)
        Me.PicLayerCg14_2.Name = "PicLayerCg14_2"
        Me.PicLayerCg14_2.Size = New System.Drawing.Size(18, 17)
        Me.PicLayerCg14_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerCg14_2.TabIndex = 228
        Me.PicLayerCg14_2.TabStop = False
        Me.PicLayerCg14_2.Visible = False
        '
        'PicLayerCg14_3
        '
        Me.PicLayerCg14_3.Location = New System.Drawing.Point(587, 124)
        Me.PicLayerCg14_3.Name = "PicLayerCg14_3"
        Me.PicLayerCg14_3.Size = New System.Drawing.Size(16, 17)
        Me.PicLayerCg14_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLayerCg14_3.TabIndex = 229
        Me.PicLayerCg14_3.TabStop = False
        Me.PicLayerCg14_3.Visible = False
        '
        'PicKz_Stf_1_0
        '
        Me.PicKz_Stf_1_0.Location = New System.Drawing.Point(609, 124)
        Me.PicKz_Stf_1_0.Name = "PicKz_Stf_1_0"
        Me.PicKz_Stf_1_0.Size = New System.Drawing.Size(16, 17)
        Me.PicKz_Stf_1_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKz_Stf_1_0.TabIndex = 230
        Me.PicKz_Stf_1_0.TabStop = False
        Me.PicKz_Stf_1_0.Visible = False
        '
        'PicKz_Stf_2_0
        '
        Me.PicKz_Stf_2_0.Location = New System.Drawing.Point(631, 126)
        Me.PicKz_Stf_2_0.Name = "PicKz_Stf_2_0"
        Me.PicKz_Stf_2_0.Size = New System.Drawing.Size(16, 15)
        Me.PicKz_Stf_2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKz_Stf_2_0.TabIndex = 231
        Me.PicKz_Stf_2_0.TabStop = False
        Me.PicKz_Stf_2_0.Visible = False
        '
        'PicKz_Stf_3_0
        '
        Me.PicKz_Stf_3_0.Location = New System.Drawing.Point(653, 124)
        Me.PicKz_Stf_3_0.Name = "PicKz_Stf_3_0"
        Me.PicKz_Stf_3_0.Size = New System.Drawing.Size(16, 17)
        Me.PicKz_Stf_3_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicKz_Stf_3_0.TabIndex = 232
        Me.PicKz_Stf_3_0.TabStop = False
        Me.PicKz_Stf_3_0.Visible = False
        '
        'PicCdCg00
        '
        Me.PicCdCg00.Location = New System.Drawing.Point(675, 126)
        Me.PicCdCg00.Name = "PicCdCg00"
        Me.PicCdCg00.Size = New System.Drawing.Size(15, 15)
        Me.PicCdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg00.TabIndex = 233
        Me.PicCdCg00.TabStop = False
        Me.PicCdCg00.Visible = False
        '
        'PicCdCg01
        '
        Me.PicCdCg01.Location = New System.Drawing.Point(696, 126)
        Me.PicCdCg01.Name = "PicCdCg01"
        Me.PicCdCg01.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg01.TabIndex = 234
        Me.PicCdCg01.TabStop = False
        Me.PicCdCg01.Visible = False
        '
        'PicCdCg03
        '
        Me.PicCdCg03.Location = New System.Drawing.Point(718, 126)
        Me.PicCdCg03.Name = "PicCdCg03"
        Me.PicCdCg03.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg03.TabIndex = 235
        Me.PicCdCg03.TabStop = False
        Me.PicCdCg03.Visible = False
        '
        'PicCdCg04
        '
        Me.PicCdCg04.Location = New System.Drawing.Point(740, 126)
        Me.PicCdCg04.Name = "PicCdCg04"
        Me.PicCdCg04.Size = New System.Drawing.Size(15, 15)
        Me.PicCdCg04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg04.TabIndex = 236
        Me.PicCdCg04.TabStop = False
        Me.PicCdCg04.Visible = False
        '
        'PicCdCg05
        '
        Me.PicCdCg05.Location = New System.Drawing.Point(761, 126)
        Me.PicCdCg05.Name = "PicCdCg05"
        Me.PicCdCg05.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg05.TabIndex = 237
        Me.PicCdCg05.TabStop = False
        Me.PicCdCg05.Visible = False
        '
        'PicCdCg06
        '
        Me.PicCdCg06.Location = New System.Drawing.Point(783, 126)
        Me.PicCdCg06.Name = "PicCdCg06"
        Me.PicCdCg06.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg06.TabIndex = 238
        Me.PicCdCg06.TabStop = False
        Me.PicCdCg06.Visible = False
        '
        'PicCdCg07
        '
        Me.PicCdCg07.Location = New System.Drawing.Point(806, 126)
        Me.PicCdCg07.Name = "PicCdCg07"
        Me.PicCdCg07.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg07.TabIndex = 239
        Me.PicCdCg07.TabStop = False
        Me.PicCdCg07.Visible = False
        '
        'PicCdCg08
        '
        Me.PicCdCg08.Location = New System.Drawing.Point(829, 126)
        Me.PicCdCg08.Name = "PicCdCg08"
        Me.PicCdCg08.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg08.TabIndex = 240
        Me.PicCdCg08.TabStop = False
        Me.PicCdCg08.Visible = False
        '
        'PicCdCg09
        '
        Me.PicCdCg09.Location = New System.Drawing.Point(851, 126)
        Me.PicCdCg09.Name = "PicCdCg09"
        Me.PicCdCg09.Size = New System.Drawing.Size(15, 15)
        Me.PicCdCg09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg09.TabIndex = 241
        Me.PicCdCg09.TabStop = False
        Me.PicCdCg09.Visible = False
        '
        'PicCdCg10
        '
        Me.PicCdCg10.Location = New System.Drawing.Point(872, 126)
        Me.PicCdCg10.Name = "PicCdCg10"
        Me.PicCdCg10.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg10.TabIndex = 242
        Me.PicCdCg10.TabStop = False
        Me.PicCdCg10.Visible = False
        '
        'PicCdCg11
        '
        Me.PicCdCg11.Location = New System.Drawing.Point(894, 126)
        Me.PicCdCg11.Name = "PicCdCg11"
        Me.PicCdCg11.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg11.TabIndex = 243
        Me.PicCdCg11.TabStop = False
        Me.PicCdCg11.Visible = False
        '
        'PicCdCg13
        '
        Me.PicCdCg13.Location = New System.Drawing.Point(916, 126)
        Me.PicCdCg13.Name = "PicCdCg13"
        Me.PicCdCg13.Size = New System.Drawing.Size(14, 15)
        Me.PicCdCg13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg13.TabIndex = 244
        Me.PicCdCg13.TabStop = False
        Me.PicCdCg13.Visible = False
        '
        'PicCdCg12
        '
        Me.PicCdCg12.Location = New System.Drawing.Point(936, 126)
        Me.PicCdCg12.Name = "PicCdCg12"
        Me.PicCdCg12.Size = New System.Drawing.Size(16, 15)
        Me.PicCdCg12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg12.TabIndex = 245
        Me.PicCdCg12.TabStop = False
        Me.PicCdCg12.Visible = False
        '
        'PicCdCg15
        '
        Me.PicCdCg15.Location = New System.Drawing.Point(958, 126)
        Me.PicCdCg15.Name = "PicCdCg15"
        Me.PicCdCg15.Size = New System.Drawing.Size(17, 15)
        Me.PicCdCg15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg15.TabIndex = 246
        Me.PicCdCg15.TabStop = False
        Me.PicCdCg15.Visible = False
        '
        'PicCdCg14
        '
        Me.PicCdCg14.Location = New System.Drawing.Point(981, 126)
        Me.PicCdCg14.Name = "PicCdCg14"
        Me.PicCdCg14.Size = New System.Drawing.Size(14, 15)
        Me.PicCdCg14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg14.TabIndex = 247
        Me.PicCdCg14.TabStop = False
        Me.PicCdCg14.Visible = False
        '
        'PicCdCg02
        '
        Me.PicCdCg02.Location = New System.Drawing.Point(1001, 126)
        Me.PicCdCg02.Name = "PicCdCg02"
        Me.PicCdCg02.Size = New System.Drawing.Size(14, 15)
        Me.PicCdCg02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicCdCg02.TabIndex = 248
        Me.PicCdCg02.TabStop = False
        Me.PicCdCg02.Visible = False
        '
        'PicTx1_StageNo03
        '
        Me.PicTx1_StageNo03.Location = New System.Drawing.Point(1021, 126)
        Me.PicTx1_StageNo03.Name = "PicTx1_StageNo03"
        Me.PicTx1_StageNo03.Size = New System.Drawing.Size(16, 15)
        Me.PicTx1_StageNo03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_StageNo03.TabIndex = 249
        Me.PicTx1_StageNo03.TabStop = False
        Me.PicTx1_StageNo03.Visible = False
        '
        'PicTx1_GameStart00
        '
        Me.PicTx1_GameStart00.Location = New System.Drawing.Point(1043, 126)
        Me.PicTx1_GameStart00.Name = "PicTx1_GameStart00"
        Me.PicTx1_GameStart00.Size = New System.Drawing.Size(15, 15)
        Me.PicTx1_GameStart00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GameStart00.TabIndex = 250
        Me.PicTx1_GameStart00.TabStop = False
        Me.PicTx1_GameStart00.Visible = False
        '
        'PicTx1_GameWarning00
        '
        Me.PicTx1_GameWarning00.Location = New System.Drawing.Point(1064, 126)
        Me.PicTx1_GameWarning00.Name = "PicTx1_GameWarning00"
        Me.PicTx1_GameWarning00.Size = New System.Drawing.Size(17, 15)
        Me.PicTx1_GameWarning00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GameWarning00.TabIndex = 251
        Me.PicTx1_GameWarning00.TabStop = False
        Me.PicTx1_GameWarning00.Visible = False
        '
        'PicTx1_GameClear00
        '
        Me.PicTx1_GameClear00.Location = New System.Drawing.Point(1087, 126)
        Me.PicTx1_GameClear00.Name = "PicTx1_GameClear00"
        Me.PicTx1_GameClear00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_GameClear00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GameClear00.TabIndex = 252
        Me.PicTx1_GameClear00.TabStop = False
        Me.PicTx1_GameClear00.Visible = False
        '
        'PicTx1_ThankYou00
        '
        Me.PicTx1_ThankYou00.Location = New System.Drawing.Point(1111, 126)
        Me.PicTx1_ThankYou00.Name = "PicTx1_ThankYou00"
        Me.PicTx1_ThankYou00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_ThankYou00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_ThankYou00.TabIndex = 253
        Me.PicTx1_ThankYou00.TabStop = False
        Me.PicTx1_ThankYou00.Visible = False
        '
        'PicTx1_GoodLuck00
        '
        Me.PicTx1_GoodLuck00.Location = New System.Drawing.Point(1135, 126)
        Me.PicTx1_GoodLuck00.Name = "PicTx1_GoodLuck00"
        Me.PicTx1_GoodLuck00.Size = New System.Drawing.Size(18, 15)
        Me.PicTx1_GoodLuck00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_GoodLuck00.TabIndex = 254
        Me.PicTx1_GoodLuck00.TabStop = False
        Me.PicTx1_GoodLuck00.Visible = False
        '
        'PicTx1_CdCg00
        '
        Me.PicTx1_CdCg00.Location = New System.Drawing.Point(-1, 147)
        Me.PicTx1_CdCg00.Name = "PicTx1_CdCg00"
        Me.PicTx1_CdCg00.Size = New System.Drawing.Size(21, 17)
        Me.PicTx1_CdCg00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_CdCg00.TabIndex = 255
        Me.PicTx1_CdCg00.TabStop = False
        Me.PicTx1_CdCg00.Visible = False
        '
        'PicTx1_EndCd00
        '
        Me.PicTx1_EndCd00.Location = New System.Drawing.Point(26, 147)
        Me.PicTx1_EndCd00.Name = "PicTx1_EndCd00"
        Me.PicTx1_EndCd00.Size = New System.Drawing.Size(20, 17)
        Me.PicTx1_EndCd00.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTx1_EndCd00.TabIndex = 256
    End Sub

End Class
