Partial Public Class MainFrm

    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFrm))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveCurrentGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadPreviousGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSavedGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowRoutesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GameRulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutProfessorFinkelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfessorFinkelsTablanGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutTablanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl_score = New System.Windows.Forms.Label()
        Me.crown = New System.Windows.Forms.PictureBox()
        Me.pctCurrPlayer = New System.Windows.Forms.PictureBox()
        Me.stick4 = New System.Windows.Forms.PictureBox()
        Me.btn_cast = New System.Windows.Forms.PictureBox()
        Me.stick1 = New System.Windows.Forms.PictureBox()
        Me.stick2 = New System.Windows.Forms.PictureBox()
        Me.stick3 = New System.Windows.Forms.PictureBox()
        Me.WasteBin = New System.Windows.Forms.PictureBox()
        Me.lbl_status = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.c_s37_g01 = New System.Windows.Forms.PictureBox()
        Me.c_s45_g09 = New System.Windows.Forms.PictureBox()
        Me.c_s44_g08 = New System.Windows.Forms.PictureBox()
        Me.c_s43_g07 = New System.Windows.Forms.PictureBox()
        Me.c_s42_g06 = New System.Windows.Forms.PictureBox()
        Me.c_s41_g05 = New System.Windows.Forms.PictureBox()
        Me.c_s40_g04 = New System.Windows.Forms.PictureBox()
        Me.c_s39_g03 = New System.Windows.Forms.PictureBox()
        Me.c_s38_g02 = New System.Windows.Forms.PictureBox()
        Me.c_s48_g12 = New System.Windows.Forms.PictureBox()
        Me.c_s47_g11 = New System.Windows.Forms.PictureBox()
        Me.c_s46_g10 = New System.Windows.Forms.PictureBox()
        Me.c_s03_g39 = New System.Windows.Forms.PictureBox()
        Me.c_s02_g38 = New System.Windows.Forms.PictureBox()
        Me.c_s01_g37 = New System.Windows.Forms.PictureBox()
        Me.c_s11_g47 = New System.Windows.Forms.PictureBox()
        Me.c_s10_g46 = New System.Windows.Forms.PictureBox()
        Me.c_s09_g45 = New System.Windows.Forms.PictureBox()
        Me.c_s08_g44 = New System.Windows.Forms.PictureBox()
        Me.c_s07_g43 = New System.Windows.Forms.PictureBox()
        Me.c_s06_g42 = New System.Windows.Forms.PictureBox()
        Me.c_s05_g41 = New System.Windows.Forms.PictureBox()
        Me.c_s04_g40 = New System.Windows.Forms.PictureBox()
        Me.c_s12_g48 = New System.Windows.Forms.PictureBox()
        Me.c_s27_g15 = New System.Windows.Forms.PictureBox()
        Me.c_s26_g14 = New System.Windows.Forms.PictureBox()
        Me.c_s25_g13 = New System.Windows.Forms.PictureBox()
        Me.c_s35_g23 = New System.Windows.Forms.PictureBox()
        Me.c_s34_g22 = New System.Windows.Forms.PictureBox()
        Me.c_s33_g21 = New System.Windows.Forms.PictureBox()
        Me.c_s32_g20 = New System.Windows.Forms.PictureBox()
        Me.c_s31_g19 = New System.Windows.Forms.PictureBox()
        Me.c_s30_g18 = New System.Windows.Forms.PictureBox()
        Me.c_s29_g17 = New System.Windows.Forms.PictureBox()
        Me.c_s28_g16 = New System.Windows.Forms.PictureBox()
        Me.c_s36_g24 = New System.Windows.Forms.PictureBox()
        Me.c_s22_g34 = New System.Windows.Forms.PictureBox()
        Me.c_s23_g35 = New System.Windows.Forms.PictureBox()
        Me.c_s24_g36 = New System.Windows.Forms.PictureBox()
        Me.c_s14_g26 = New System.Windows.Forms.PictureBox()
        Me.c_s15_g27 = New System.Windows.Forms.PictureBox()
        Me.c_s16_g28 = New System.Windows.Forms.PictureBox()
        Me.c_s17_g29 = New System.Windows.Forms.PictureBox()
        Me.c_s18_g30 = New System.Windows.Forms.PictureBox()
        Me.c_s19_g31 = New System.Windows.Forms.PictureBox()
        Me.c_s20_g32 = New System.Windows.Forms.PictureBox()
        Me.c_s21_g33 = New System.Windows.Forms.PictureBox()
        Me.c_s13_g25 = New System.Windows.Forms.PictureBox()
        Me.focus_kader = New System.Windows.Forms.PictureBox()
        Me.pb_temp = New System.Windows.Forms.PictureBox()
        Me.move_options = New System.Windows.Forms.PictureBox()
        Me.silver_moves = New System.Windows.Forms.TextBox()
        Me.gold_moves = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.undo = New System.Windows.Forms.PictureBox()
        Me.focus_kader2 = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.lamp = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.new_game = New System.Windows.Forms.PictureBox()
        Me.focus_rood = New System.Windows.Forms.PictureBox()
        Me.yield = New System.Windows.Forms.PictureBox()
        Me.pb_yield = New System.Windows.Forms.PictureBox()
        Me.draw = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip.SuspendLayout()
        CType(Me.crown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctCurrPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stick4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_cast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stick1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stick2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stick3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WasteBin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lbl_status.SuspendLayout()
        CType(Me.c_s37_g01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s45_g09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s44_g08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s43_g07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s42_g06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s41_g05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s40_g04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s39_g03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s38_g02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s48_g12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s47_g11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s46_g10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s03_g39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s02_g38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s01_g37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s11_g47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s10_g46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s09_g45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s08_g44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s07_g43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s06_g42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s05_g41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s04_g40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s12_g48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s27_g15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s26_g14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s25_g13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s35_g23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s34_g22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s33_g21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s32_g20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s31_g19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s30_g18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s29_g17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s28_g16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s36_g24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s22_g34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s23_g35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s24_g36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s14_g26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s15_g27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s16_g28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s17_g29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s18_g30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s19_g31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s20_g32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s21_g33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.c_s13_g25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.focus_kader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_temp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.move_options, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.undo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.focus_kader2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lamp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.new_game, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.focus_rood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.yield, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.draw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(867, 24)
        Me.MenuStrip.TabIndex = 97
        Me.MenuStrip.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem, Me.StopGame, Me.ToolStripMenuItem1, Me.SaveCurrentGameToolStripMenuItem, Me.LoadPreviousGameToolStripMenuItem, Me.RemoveSavedGameToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitGameToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewGameToolStripMenuItem
        '
        Me.NewGameToolStripMenuItem.Name = "NewGameToolStripMenuItem"
        Me.NewGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.NewGameToolStripMenuItem.Text = "New Game ..."
        '
        'StopGame
        '
        Me.StopGame.Enabled = False
        Me.StopGame.Name = "StopGame"
        Me.StopGame.Size = New System.Drawing.Size(197, 22)
        Me.StopGame.Text = "Stop Currrent Game"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(194, 6)
        '
        'SaveCurrentGameToolStripMenuItem
        '
        Me.SaveCurrentGameToolStripMenuItem.Name = "SaveCurrentGameToolStripMenuItem"
        Me.SaveCurrentGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.SaveCurrentGameToolStripMenuItem.Text = "Save Current Game ..."
        '
        'LoadPreviousGameToolStripMenuItem
        '
        Me.LoadPreviousGameToolStripMenuItem.Name = "LoadPreviousGameToolStripMenuItem"
        Me.LoadPreviousGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.LoadPreviousGameToolStripMenuItem.Text = "Load Previous Game ..."
        '
        'RemoveSavedGameToolStripMenuItem
        '
        Me.RemoveSavedGameToolStripMenuItem.Name = "RemoveSavedGameToolStripMenuItem"
        Me.RemoveSavedGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.RemoveSavedGameToolStripMenuItem.Text = "Remove Saved Game ..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        'ExitGameToolStripMenuItem
        '
        Me.ExitGameToolStripMenuItem.Name = "ExitGameToolStripMenuItem"
        Me.ExitGameToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.ExitGameToolStripMenuItem.Text = "Exit Game"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GameSettingsToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'GameSettingsToolStripMenuItem
        '
        Me.GameSettingsToolStripMenuItem.Name = "GameSettingsToolStripMenuItem"
        Me.GameSettingsToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.GameSettingsToolStripMenuItem.Text = "Game Settings ..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowRoutesToolStripMenuItem, Me.GameRulesToolStripMenuItem, Me.AboutProfessorFinkelToolStripMenuItem, Me.ProfessorFinkelsTablanGameToolStripMenuItem, Me.AboutTablanToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ShowRoutesToolStripMenuItem
        '
        Me.ShowRoutesToolStripMenuItem.Name = "ShowRoutesToolStripMenuItem"
        Me.ShowRoutesToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ShowRoutesToolStripMenuItem.Text = "Show Routes ..."
        '
        'GameRulesToolStripMenuItem
        '
        Me.GameRulesToolStripMenuItem.Name = "GameRulesToolStripMenuItem"
        Me.GameRulesToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.GameRulesToolStripMenuItem.Text = "Game Rules ..."
        '
        'AboutProfessorFinkelToolStripMenuItem
        '
        Me.AboutProfessorFinkelToolStripMenuItem.Name = "AboutProfessorFinkelToolStripMenuItem"
        Me.AboutProfessorFinkelToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AboutProfessorFinkelToolStripMenuItem.Text = "About Professor Irving Finkel ..."
        '
        'ProfessorFinkelsTablanGameToolStripMenuItem
        '
        Me.ProfessorFinkelsTablanGameToolStripMenuItem.Name = "ProfessorFinkelsTablanGameToolStripMenuItem"
        Me.ProfessorFinkelsTablanGameToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ProfessorFinkelsTablanGameToolStripMenuItem.Text = "Professor Finkel's Tablan Game (PDF) ..."
        '
        'AboutTablanToolStripMenuItem
        '
        Me.AboutTablanToolStripMenuItem.Name = "AboutTablanToolStripMenuItem"
        Me.AboutTablanToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AboutTablanToolStripMenuItem.Text = "About Tablan ..."
        '
        'Timer
        '
        Me.Timer.Interval = 1000
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(757, 436)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 646
        Me.Label3.Text = "Sticks Value:"
        '
        'lbl_score
        '
        Me.lbl_score.AutoSize = True
        Me.lbl_score.BackColor = System.Drawing.Color.Transparent
        Me.lbl_score.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_score.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.lbl_score.Location = New System.Drawing.Point(775, 454)
        Me.lbl_score.Name = "lbl_score"
        Me.lbl_score.Size = New System.Drawing.Size(0, 31)
        Me.lbl_score.TabIndex = 645
        '
        'crown
        '
        Me.crown.BackColor = System.Drawing.Color.Transparent
        Me.crown.Image = CType(resources.GetObject("crown.Image"), System.Drawing.Image)
        Me.crown.Location = New System.Drawing.Point(760, 336)
        Me.crown.Name = "crown"
        Me.crown.Size = New System.Drawing.Size(55, 32)
        Me.crown.TabIndex = 644
        Me.crown.TabStop = False
        Me.crown.Visible = False
        '
        'pctCurrPlayer
        '
        Me.pctCurrPlayer.BackColor = System.Drawing.Color.Transparent
        Me.pctCurrPlayer.Image = CType(resources.GetObject("pctCurrPlayer.Image"), System.Drawing.Image)
        Me.pctCurrPlayer.InitialImage = CType(resources.GetObject("pctCurrPlayer.InitialImage"), System.Drawing.Image)
        Me.pctCurrPlayer.Location = New System.Drawing.Point(758, 369)
        Me.pctCurrPlayer.Name = "pctCurrPlayer"
        Me.pctCurrPlayer.Size = New System.Drawing.Size(60, 60)
        Me.pctCurrPlayer.TabIndex = 643
        Me.pctCurrPlayer.TabStop = False
        '
        'stick4
        '
        Me.stick4.BackColor = System.Drawing.Color.Transparent
        Me.stick4.Image = CType(resources.GetObject("stick4.Image"), System.Drawing.Image)
        Me.stick4.Location = New System.Drawing.Point(562, 425)
        Me.stick4.Name = "stick4"
        Me.stick4.Size = New System.Drawing.Size(170, 22)
        Me.stick4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick4.TabIndex = 642
        Me.stick4.TabStop = False
        '
        'btn_cast
        '
        Me.btn_cast.BackColor = System.Drawing.Color.Transparent
        Me.btn_cast.Enabled = False
        Me.btn_cast.Image = CType(resources.GetObject("btn_cast.Image"), System.Drawing.Image)
        Me.btn_cast.Location = New System.Drawing.Point(579, 466)
        Me.btn_cast.Name = "btn_cast"
        Me.btn_cast.Size = New System.Drawing.Size(135, 26)
        Me.btn_cast.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btn_cast.TabIndex = 641
        Me.btn_cast.TabStop = False
        '
        'stick1
        '
        Me.stick1.BackColor = System.Drawing.Color.Transparent
        Me.stick1.Image = CType(resources.GetObject("stick1.Image"), System.Drawing.Image)
        Me.stick1.Location = New System.Drawing.Point(562, 341)
        Me.stick1.Name = "stick1"
        Me.stick1.Size = New System.Drawing.Size(170, 22)
        Me.stick1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick1.TabIndex = 640
        Me.stick1.TabStop = False
        '
        'stick2
        '
        Me.stick2.BackColor = System.Drawing.Color.Transparent
        Me.stick2.Image = CType(resources.GetObject("stick2.Image"), System.Drawing.Image)
        Me.stick2.Location = New System.Drawing.Point(562, 369)
        Me.stick2.Name = "stick2"
        Me.stick2.Size = New System.Drawing.Size(170, 22)
        Me.stick2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick2.TabIndex = 639
        Me.stick2.TabStop = False
        '
        'stick3
        '
        Me.stick3.BackColor = System.Drawing.Color.Transparent
        Me.stick3.Image = CType(resources.GetObject("stick3.Image"), System.Drawing.Image)
        Me.stick3.Location = New System.Drawing.Point(562, 397)
        Me.stick3.Name = "stick3"
        Me.stick3.Size = New System.Drawing.Size(170, 22)
        Me.stick3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick3.TabIndex = 638
        Me.stick3.TabStop = False
        '
        'WasteBin
        '
        Me.WasteBin.BackColor = System.Drawing.Color.Transparent
        Me.WasteBin.Image = CType(resources.GetObject("WasteBin.Image"), System.Drawing.Image)
        Me.WasteBin.Location = New System.Drawing.Point(0, 353)
        Me.WasteBin.Name = "WasteBin"
        Me.WasteBin.Size = New System.Drawing.Size(35, 50)
        Me.WasteBin.TabIndex = 730
        Me.WasteBin.TabStop = False
        Me.WasteBin.Visible = False
        '
        'lbl_status
        '
        Me.lbl_status.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_status.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.lbl_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.lbl_status.Location = New System.Drawing.Point(0, 527)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(867, 22)
        Me.lbl_status.TabIndex = 731
        Me.lbl_status.Text = "StatusStrip1"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 17)
        '
        'c_s37_g01
        '
        Me.c_s37_g01.BackColor = System.Drawing.Color.Transparent
        Me.c_s37_g01.Image = CType(resources.GetObject("c_s37_g01.Image"), System.Drawing.Image)
        Me.c_s37_g01.Location = New System.Drawing.Point(767, 42)
        Me.c_s37_g01.Name = "c_s37_g01"
        Me.c_s37_g01.Size = New System.Drawing.Size(60, 60)
        Me.c_s37_g01.TabIndex = 732
        Me.c_s37_g01.TabStop = False
        '
        'c_s45_g09
        '
        Me.c_s45_g09.BackColor = System.Drawing.Color.Transparent
        Me.c_s45_g09.Image = CType(resources.GetObject("c_s45_g09.Image"), System.Drawing.Image)
        Me.c_s45_g09.Location = New System.Drawing.Point(239, 42)
        Me.c_s45_g09.Name = "c_s45_g09"
        Me.c_s45_g09.Size = New System.Drawing.Size(60, 60)
        Me.c_s45_g09.TabIndex = 734
        Me.c_s45_g09.TabStop = False
        '
        'c_s44_g08
        '
        Me.c_s44_g08.BackColor = System.Drawing.Color.Transparent
        Me.c_s44_g08.Image = CType(resources.GetObject("c_s44_g08.Image"), System.Drawing.Image)
        Me.c_s44_g08.Location = New System.Drawing.Point(305, 42)
        Me.c_s44_g08.Name = "c_s44_g08"
        Me.c_s44_g08.Size = New System.Drawing.Size(60, 60)
        Me.c_s44_g08.TabIndex = 735
        Me.c_s44_g08.TabStop = False
        '
        'c_s43_g07
        '
        Me.c_s43_g07.BackColor = System.Drawing.Color.Transparent
        Me.c_s43_g07.Image = CType(resources.GetObject("c_s43_g07.Image"), System.Drawing.Image)
        Me.c_s43_g07.Location = New System.Drawing.Point(371, 42)
        Me.c_s43_g07.Name = "c_s43_g07"
        Me.c_s43_g07.Size = New System.Drawing.Size(60, 60)
        Me.c_s43_g07.TabIndex = 736
        Me.c_s43_g07.TabStop = False
        '
        'c_s42_g06
        '
        Me.c_s42_g06.BackColor = System.Drawing.Color.Transparent
        Me.c_s42_g06.Image = CType(resources.GetObject("c_s42_g06.Image"), System.Drawing.Image)
        Me.c_s42_g06.Location = New System.Drawing.Point(437, 42)
        Me.c_s42_g06.Name = "c_s42_g06"
        Me.c_s42_g06.Size = New System.Drawing.Size(60, 60)
        Me.c_s42_g06.TabIndex = 737
        Me.c_s42_g06.TabStop = False
        '
        'c_s41_g05
        '
        Me.c_s41_g05.BackColor = System.Drawing.Color.Transparent
        Me.c_s41_g05.Image = CType(resources.GetObject("c_s41_g05.Image"), System.Drawing.Image)
        Me.c_s41_g05.Location = New System.Drawing.Point(503, 42)
        Me.c_s41_g05.Name = "c_s41_g05"
        Me.c_s41_g05.Size = New System.Drawing.Size(60, 60)
        Me.c_s41_g05.TabIndex = 738
        Me.c_s41_g05.TabStop = False
        '
        'c_s40_g04
        '
        Me.c_s40_g04.BackColor = System.Drawing.Color.Transparent
        Me.c_s40_g04.Image = CType(resources.GetObject("c_s40_g04.Image"), System.Drawing.Image)
        Me.c_s40_g04.Location = New System.Drawing.Point(569, 42)
        Me.c_s40_g04.Name = "c_s40_g04"
        Me.c_s40_g04.Size = New System.Drawing.Size(60, 60)
        Me.c_s40_g04.TabIndex = 739
        Me.c_s40_g04.TabStop = False
        '
        'c_s39_g03
        '
        Me.c_s39_g03.BackColor = System.Drawing.Color.Transparent
        Me.c_s39_g03.Image = CType(resources.GetObject("c_s39_g03.Image"), System.Drawing.Image)
        Me.c_s39_g03.Location = New System.Drawing.Point(635, 42)
        Me.c_s39_g03.Name = "c_s39_g03"
        Me.c_s39_g03.Size = New System.Drawing.Size(60, 60)
        Me.c_s39_g03.TabIndex = 740
        Me.c_s39_g03.TabStop = False
        '
        'c_s38_g02
        '
        Me.c_s38_g02.BackColor = System.Drawing.Color.Transparent
        Me.c_s38_g02.Image = CType(resources.GetObject("c_s38_g02.Image"), System.Drawing.Image)
        Me.c_s38_g02.Location = New System.Drawing.Point(701, 42)
        Me.c_s38_g02.Name = "c_s38_g02"
        Me.c_s38_g02.Size = New System.Drawing.Size(60, 60)
        Me.c_s38_g02.TabIndex = 741
        Me.c_s38_g02.TabStop = False
        '
        'c_s48_g12
        '
        Me.c_s48_g12.BackColor = System.Drawing.Color.Transparent
        Me.c_s48_g12.Image = CType(resources.GetObject("c_s48_g12.Image"), System.Drawing.Image)
        Me.c_s48_g12.Location = New System.Drawing.Point(40, 42)
        Me.c_s48_g12.Name = "c_s48_g12"
        Me.c_s48_g12.Size = New System.Drawing.Size(60, 60)
        Me.c_s48_g12.TabIndex = 742
        Me.c_s48_g12.TabStop = False
        '
        'c_s47_g11
        '
        Me.c_s47_g11.BackColor = System.Drawing.Color.Transparent
        Me.c_s47_g11.Image = CType(resources.GetObject("c_s47_g11.Image"), System.Drawing.Image)
        Me.c_s47_g11.Location = New System.Drawing.Point(105, 42)
        Me.c_s47_g11.Name = "c_s47_g11"
        Me.c_s47_g11.Size = New System.Drawing.Size(60, 60)
        Me.c_s47_g11.TabIndex = 743
        Me.c_s47_g11.TabStop = False
        '
        'c_s46_g10
        '
        Me.c_s46_g10.BackColor = System.Drawing.Color.Transparent
        Me.c_s46_g10.Image = CType(resources.GetObject("c_s46_g10.Image"), System.Drawing.Image)
        Me.c_s46_g10.Location = New System.Drawing.Point(173, 42)
        Me.c_s46_g10.Name = "c_s46_g10"
        Me.c_s46_g10.Size = New System.Drawing.Size(60, 60)
        Me.c_s46_g10.TabIndex = 744
        Me.c_s46_g10.TabStop = False
        '
        'c_s03_g39
        '
        Me.c_s03_g39.BackColor = System.Drawing.Color.Transparent
        Me.c_s03_g39.Image = CType(resources.GetObject("c_s03_g39.Image"), System.Drawing.Image)
        Me.c_s03_g39.Location = New System.Drawing.Point(173, 244)
        Me.c_s03_g39.Name = "c_s03_g39"
        Me.c_s03_g39.Size = New System.Drawing.Size(60, 60)
        Me.c_s03_g39.TabIndex = 756
        Me.c_s03_g39.TabStop = False
        '
        'c_s02_g38
        '
        Me.c_s02_g38.BackColor = System.Drawing.Color.Transparent
        Me.c_s02_g38.Image = CType(resources.GetObject("c_s02_g38.Image"), System.Drawing.Image)
        Me.c_s02_g38.Location = New System.Drawing.Point(105, 244)
        Me.c_s02_g38.Name = "c_s02_g38"
        Me.c_s02_g38.Size = New System.Drawing.Size(60, 60)
        Me.c_s02_g38.TabIndex = 755
        Me.c_s02_g38.TabStop = False
        '
        'c_s01_g37
        '
        Me.c_s01_g37.BackColor = System.Drawing.Color.Transparent
        Me.c_s01_g37.Image = CType(resources.GetObject("c_s01_g37.Image"), System.Drawing.Image)
        Me.c_s01_g37.Location = New System.Drawing.Point(40, 244)
        Me.c_s01_g37.Name = "c_s01_g37"
        Me.c_s01_g37.Size = New System.Drawing.Size(60, 60)
        Me.c_s01_g37.TabIndex = 754
        Me.c_s01_g37.TabStop = False
        '
        'c_s11_g47
        '
        Me.c_s11_g47.BackColor = System.Drawing.Color.Transparent
        Me.c_s11_g47.Image = CType(resources.GetObject("c_s11_g47.Image"), System.Drawing.Image)
        Me.c_s11_g47.Location = New System.Drawing.Point(701, 244)
        Me.c_s11_g47.Name = "c_s11_g47"
        Me.c_s11_g47.Size = New System.Drawing.Size(60, 60)
        Me.c_s11_g47.TabIndex = 753
        Me.c_s11_g47.TabStop = False
        '
        'c_s10_g46
        '
        Me.c_s10_g46.BackColor = System.Drawing.Color.Transparent
        Me.c_s10_g46.Image = CType(resources.GetObject("c_s10_g46.Image"), System.Drawing.Image)
        Me.c_s10_g46.Location = New System.Drawing.Point(635, 244)
        Me.c_s10_g46.Name = "c_s10_g46"
        Me.c_s10_g46.Size = New System.Drawing.Size(60, 60)
        Me.c_s10_g46.TabIndex = 752
        Me.c_s10_g46.TabStop = False
        '
        'c_s09_g45
        '
        Me.c_s09_g45.BackColor = System.Drawing.Color.Transparent
        Me.c_s09_g45.Image = CType(resources.GetObject("c_s09_g45.Image"), System.Drawing.Image)
        Me.c_s09_g45.Location = New System.Drawing.Point(569, 244)
        Me.c_s09_g45.Name = "c_s09_g45"
        Me.c_s09_g45.Size = New System.Drawing.Size(60, 60)
        Me.c_s09_g45.TabIndex = 751
        Me.c_s09_g45.TabStop = False
        '
        'c_s08_g44
        '
        Me.c_s08_g44.BackColor = System.Drawing.Color.Transparent
        Me.c_s08_g44.Image = CType(resources.GetObject("c_s08_g44.Image"), System.Drawing.Image)
        Me.c_s08_g44.Location = New System.Drawing.Point(503, 244)
        Me.c_s08_g44.Name = "c_s08_g44"
        Me.c_s08_g44.Size = New System.Drawing.Size(60, 60)
        Me.c_s08_g44.TabIndex = 750
        Me.c_s08_g44.TabStop = False
        '
        'c_s07_g43
        '
        Me.c_s07_g43.BackColor = System.Drawing.Color.Transparent
        Me.c_s07_g43.Image = CType(resources.GetObject("c_s07_g43.Image"), System.Drawing.Image)
        Me.c_s07_g43.Location = New System.Drawing.Point(437, 244)
        Me.c_s07_g43.Name = "c_s07_g43"
        Me.c_s07_g43.Size = New System.Drawing.Size(60, 60)
        Me.c_s07_g43.TabIndex = 749
        Me.c_s07_g43.TabStop = False
        '
        'c_s06_g42
        '
        Me.c_s06_g42.BackColor = System.Drawing.Color.Transparent
        Me.c_s06_g42.Image = CType(resources.GetObject("c_s06_g42.Image"), System.Drawing.Image)
        Me.c_s06_g42.Location = New System.Drawing.Point(371, 244)
        Me.c_s06_g42.Name = "c_s06_g42"
        Me.c_s06_g42.Size = New System.Drawing.Size(60, 60)
        Me.c_s06_g42.TabIndex = 748
        Me.c_s06_g42.TabStop = False
        '
        'c_s05_g41
        '
        Me.c_s05_g41.BackColor = System.Drawing.Color.Transparent
        Me.c_s05_g41.Image = CType(resources.GetObject("c_s05_g41.Image"), System.Drawing.Image)
        Me.c_s05_g41.Location = New System.Drawing.Point(305, 244)
        Me.c_s05_g41.Name = "c_s05_g41"
        Me.c_s05_g41.Size = New System.Drawing.Size(60, 60)
        Me.c_s05_g41.TabIndex = 747
        Me.c_s05_g41.TabStop = False
        '
        'c_s04_g40
        '
        Me.c_s04_g40.BackColor = System.Drawing.Color.Transparent
        Me.c_s04_g40.Image = CType(resources.GetObject("c_s04_g40.Image"), System.Drawing.Image)
        Me.c_s04_g40.Location = New System.Drawing.Point(239, 244)
        Me.c_s04_g40.Name = "c_s04_g40"
        Me.c_s04_g40.Size = New System.Drawing.Size(60, 60)
        Me.c_s04_g40.TabIndex = 746
        Me.c_s04_g40.TabStop = False
        '
        'c_s12_g48
        '
        Me.c_s12_g48.BackColor = System.Drawing.Color.Transparent
        Me.c_s12_g48.Image = CType(resources.GetObject("c_s12_g48.Image"), System.Drawing.Image)
        Me.c_s12_g48.Location = New System.Drawing.Point(767, 244)
        Me.c_s12_g48.Name = "c_s12_g48"
        Me.c_s12_g48.Size = New System.Drawing.Size(60, 60)
        Me.c_s12_g48.TabIndex = 745
        Me.c_s12_g48.TabStop = False
        '
        'c_s27_g15
        '
        Me.c_s27_g15.BackColor = System.Drawing.Color.Transparent
        Me.c_s27_g15.Location = New System.Drawing.Point(173, 109)
        Me.c_s27_g15.Name = "c_s27_g15"
        Me.c_s27_g15.Size = New System.Drawing.Size(60, 60)
        Me.c_s27_g15.TabIndex = 768
        Me.c_s27_g15.TabStop = False
        '
        'c_s26_g14
        '
        Me.c_s26_g14.BackColor = System.Drawing.Color.Transparent
        Me.c_s26_g14.Location = New System.Drawing.Point(105, 109)
        Me.c_s26_g14.Name = "c_s26_g14"
        Me.c_s26_g14.Size = New System.Drawing.Size(60, 60)
        Me.c_s26_g14.TabIndex = 767
        Me.c_s26_g14.TabStop = False
        '
        'c_s25_g13
        '
        Me.c_s25_g13.BackColor = System.Drawing.Color.Transparent
        Me.c_s25_g13.Location = New System.Drawing.Point(40, 109)
        Me.c_s25_g13.Name = "c_s25_g13"
        Me.c_s25_g13.Size = New System.Drawing.Size(60, 60)
        Me.c_s25_g13.TabIndex = 766
        Me.c_s25_g13.TabStop = False
        '
        'c_s35_g23
        '
        Me.c_s35_g23.BackColor = System.Drawing.Color.Transparent
        Me.c_s35_g23.Location = New System.Drawing.Point(701, 109)
        Me.c_s35_g23.Name = "c_s35_g23"
        Me.c_s35_g23.Size = New System.Drawing.Size(60, 60)
        Me.c_s35_g23.TabIndex = 765
        Me.c_s35_g23.TabStop = False
        '
        'c_s34_g22
        '
        Me.c_s34_g22.BackColor = System.Drawing.Color.Transparent
        Me.c_s34_g22.Location = New System.Drawing.Point(635, 109)
        Me.c_s34_g22.Name = "c_s34_g22"
        Me.c_s34_g22.Size = New System.Drawing.Size(60, 60)
        Me.c_s34_g22.TabIndex = 764
        Me.c_s34_g22.TabStop = False
        '
        'c_s33_g21
        '
        Me.c_s33_g21.BackColor = System.Drawing.Color.Transparent
        Me.c_s33_g21.Location = New System.Drawing.Point(569, 109)
        Me.c_s33_g21.Name = "c_s33_g21"
        Me.c_s33_g21.Size = New System.Drawing.Size(60, 60)
        Me.c_s33_g21.TabIndex = 763
        Me.c_s33_g21.TabStop = False
        '
        'c_s32_g20
        '
        Me.c_s32_g20.BackColor = System.Drawing.Color.Transparent
        Me.c_s32_g20.Location = New System.Drawing.Point(503, 109)
        Me.c_s32_g20.Name = "c_s32_g20"
        Me.c_s32_g20.Size = New System.Drawing.Size(60, 60)
        Me.c_s32_g20.TabIndex = 762
        Me.c_s32_g20.TabStop = False
        '
        'c_s31_g19
        '
        Me.c_s31_g19.BackColor = System.Drawing.Color.Transparent
        Me.c_s31_g19.Location = New System.Drawing.Point(437, 109)
        Me.c_s31_g19.Name = "c_s31_g19"
        Me.c_s31_g19.Size = New System.Drawing.Size(60, 60)
        Me.c_s31_g19.TabIndex = 761
        Me.c_s31_g19.TabStop = False
        '
        'c_s30_g18
        '
        Me.c_s30_g18.BackColor = System.Drawing.Color.Transparent
        Me.c_s30_g18.Location = New System.Drawing.Point(371, 109)
        Me.c_s30_g18.Name = "c_s30_g18"
        Me.c_s30_g18.Size = New System.Drawing.Size(60, 60)
        Me.c_s30_g18.TabIndex = 760
        Me.c_s30_g18.TabStop = False
        '
        'c_s29_g17
        '
        Me.c_s29_g17.BackColor = System.Drawing.Color.Transparent
        Me.c_s29_g17.Location = New System.Drawing.Point(305, 109)
        Me.c_s29_g17.Name = "c_s29_g17"
        Me.c_s29_g17.Size = New System.Drawing.Size(60, 60)
        Me.c_s29_g17.TabIndex = 759
        Me.c_s29_g17.TabStop = False
        '
        'c_s28_g16
        '
        Me.c_s28_g16.BackColor = System.Drawing.Color.Transparent
        Me.c_s28_g16.Location = New System.Drawing.Point(239, 109)
        Me.c_s28_g16.Name = "c_s28_g16"
        Me.c_s28_g16.Size = New System.Drawing.Size(60, 60)
        Me.c_s28_g16.TabIndex = 758
        Me.c_s28_g16.TabStop = False
        '
        'c_s36_g24
        '
        Me.c_s36_g24.BackColor = System.Drawing.Color.Transparent
        Me.c_s36_g24.Location = New System.Drawing.Point(767, 109)
        Me.c_s36_g24.Name = "c_s36_g24"
        Me.c_s36_g24.Size = New System.Drawing.Size(60, 60)
        Me.c_s36_g24.TabIndex = 757
        Me.c_s36_g24.TabStop = False
        '
        'c_s22_g34
        '
        Me.c_s22_g34.BackColor = System.Drawing.Color.Transparent
        Me.c_s22_g34.Location = New System.Drawing.Point(173, 175)
        Me.c_s22_g34.Name = "c_s22_g34"
        Me.c_s22_g34.Size = New System.Drawing.Size(60, 60)
        Me.c_s22_g34.TabIndex = 780
        Me.c_s22_g34.TabStop = False
        '
        'c_s23_g35
        '
        Me.c_s23_g35.BackColor = System.Drawing.Color.Transparent
        Me.c_s23_g35.Location = New System.Drawing.Point(105, 175)
        Me.c_s23_g35.Name = "c_s23_g35"
        Me.c_s23_g35.Size = New System.Drawing.Size(60, 60)
        Me.c_s23_g35.TabIndex = 779
        Me.c_s23_g35.TabStop = False
        '
        'c_s24_g36
        '
        Me.c_s24_g36.BackColor = System.Drawing.Color.Transparent
        Me.c_s24_g36.Location = New System.Drawing.Point(40, 175)
        Me.c_s24_g36.Name = "c_s24_g36"
        Me.c_s24_g36.Size = New System.Drawing.Size(60, 60)
        Me.c_s24_g36.TabIndex = 778
        Me.c_s24_g36.TabStop = False
        '
        'c_s14_g26
        '
        Me.c_s14_g26.BackColor = System.Drawing.Color.Transparent
        Me.c_s14_g26.Location = New System.Drawing.Point(701, 175)
        Me.c_s14_g26.Name = "c_s14_g26"
        Me.c_s14_g26.Size = New System.Drawing.Size(60, 60)
        Me.c_s14_g26.TabIndex = 777
        Me.c_s14_g26.TabStop = False
        '
        'c_s15_g27
        '
        Me.c_s15_g27.BackColor = System.Drawing.Color.Transparent
        Me.c_s15_g27.Location = New System.Drawing.Point(635, 175)
        Me.c_s15_g27.Name = "c_s15_g27"
        Me.c_s15_g27.Size = New System.Drawing.Size(60, 60)
        Me.c_s15_g27.TabIndex = 776
        Me.c_s15_g27.TabStop = False
        '
        'c_s16_g28
        '
        Me.c_s16_g28.BackColor = System.Drawing.Color.Transparent
        Me.c_s16_g28.Location = New System.Drawing.Point(569, 175)
        Me.c_s16_g28.Name = "c_s16_g28"
        Me.c_s16_g28.Size = New System.Drawing.Size(60, 60)
        Me.c_s16_g28.TabIndex = 775
        Me.c_s16_g28.TabStop = False
        '
        'c_s17_g29
        '
        Me.c_s17_g29.BackColor = System.Drawing.Color.Transparent
        Me.c_s17_g29.Location = New System.Drawing.Point(503, 175)
        Me.c_s17_g29.Name = "c_s17_g29"
        Me.c_s17_g29.Size = New System.Drawing.Size(60, 60)
        Me.c_s17_g29.TabIndex = 774
        Me.c_s17_g29.TabStop = False
        '
        'c_s18_g30
        '
        Me.c_s18_g30.BackColor = System.Drawing.Color.Transparent
        Me.c_s18_g30.Location = New System.Drawing.Point(437, 175)
        Me.c_s18_g30.Name = "c_s18_g30"
        Me.c_s18_g30.Size = New System.Drawing.Size(60, 60)
        Me.c_s18_g30.TabIndex = 773
        Me.c_s18_g30.TabStop = False
        '
        'c_s19_g31
        '
        Me.c_s19_g31.BackColor = System.Drawing.Color.Transparent
        Me.c_s19_g31.Location = New System.Drawing.Point(371, 175)
        Me.c_s19_g31.Name = "c_s19_g31"
        Me.c_s19_g31.Size = New System.Drawing.Size(60, 60)
        Me.c_s19_g31.TabIndex = 772
        Me.c_s19_g31.TabStop = False
        '
        'c_s20_g32
        '
        Me.c_s20_g32.BackColor = System.Drawing.Color.Transparent
        Me.c_s20_g32.Location = New System.Drawing.Point(305, 175)
        Me.c_s20_g32.Name = "c_s20_g32"
        Me.c_s20_g32.Size = New System.Drawing.Size(60, 60)
        Me.c_s20_g32.TabIndex = 771
        Me.c_s20_g32.TabStop = False
        '
        'c_s21_g33
        '
        Me.c_s21_g33.BackColor = System.Drawing.Color.Transparent
        Me.c_s21_g33.Location = New System.Drawing.Point(239, 175)
        Me.c_s21_g33.Name = "c_s21_g33"
        Me.c_s21_g33.Size = New System.Drawing.Size(60, 60)
        Me.c_s21_g33.TabIndex = 770
        Me.c_s21_g33.TabStop = False
        '
        'c_s13_g25
        '
        Me.c_s13_g25.BackColor = System.Drawing.Color.Transparent
        Me.c_s13_g25.Location = New System.Drawing.Point(767, 175)
        Me.c_s13_g25.Name = "c_s13_g25"
        Me.c_s13_g25.Size = New System.Drawing.Size(60, 60)
        Me.c_s13_g25.TabIndex = 769
        Me.c_s13_g25.TabStop = False
        '
        'focus_kader
        '
        Me.focus_kader.BackColor = System.Drawing.Color.Transparent
        Me.focus_kader.Image = CType(resources.GetObject("focus_kader.Image"), System.Drawing.Image)
        Me.focus_kader.Location = New System.Drawing.Point(92, 369)
        Me.focus_kader.Name = "focus_kader"
        Me.focus_kader.Size = New System.Drawing.Size(60, 60)
        Me.focus_kader.TabIndex = 782
        Me.focus_kader.TabStop = False
        Me.focus_kader.Visible = False
        '
        'pb_temp
        '
        Me.pb_temp.BackColor = System.Drawing.Color.Transparent
        Me.pb_temp.Location = New System.Drawing.Point(65, 357)
        Me.pb_temp.Name = "pb_temp"
        Me.pb_temp.Size = New System.Drawing.Size(60, 60)
        Me.pb_temp.TabIndex = 783
        Me.pb_temp.TabStop = False
        Me.pb_temp.Visible = False
        '
        'move_options
        '
        Me.move_options.BackColor = System.Drawing.Color.Transparent
        Me.move_options.Image = CType(resources.GetObject("move_options.Image"), System.Drawing.Image)
        Me.move_options.Location = New System.Drawing.Point(180, 466)
        Me.move_options.Name = "move_options"
        Me.move_options.Size = New System.Drawing.Size(200, 26)
        Me.move_options.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.move_options.TabIndex = 791
        Me.move_options.TabStop = False
        '
        'silver_moves
        '
        Me.silver_moves.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.silver_moves.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.silver_moves.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.silver_moves.Location = New System.Drawing.Point(262, 426)
        Me.silver_moves.Name = "silver_moves"
        Me.silver_moves.Size = New System.Drawing.Size(180, 16)
        Me.silver_moves.TabIndex = 789
        Me.silver_moves.TabStop = False
        '
        'gold_moves
        '
        Me.gold_moves.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.gold_moves.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gold_moves.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gold_moves.Location = New System.Drawing.Point(262, 369)
        Me.gold_moves.Name = "gold_moves"
        Me.gold_moves.Size = New System.Drawing.Size(180, 16)
        Me.gold_moves.TabIndex = 788
        Me.gold_moves.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(171, 332)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 787
        Me.Label7.Text = "Moves"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(180, 353)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox3.TabIndex = 786
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(181, 409)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox4.TabIndex = 785
        Me.PictureBox4.TabStop = False
        '
        'undo
        '
        Me.undo.Image = CType(resources.GetObject("undo.Image"), System.Drawing.Image)
        Me.undo.Location = New System.Drawing.Point(429, 466)
        Me.undo.Name = "undo"
        Me.undo.Size = New System.Drawing.Size(91, 26)
        Me.undo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.undo.TabIndex = 784
        Me.undo.TabStop = False
        '
        'focus_kader2
        '
        Me.focus_kader2.BackColor = System.Drawing.Color.Transparent
        Me.focus_kader2.Image = CType(resources.GetObject("focus_kader2.Image"), System.Drawing.Image)
        Me.focus_kader2.Location = New System.Drawing.Point(83, 359)
        Me.focus_kader2.Name = "focus_kader2"
        Me.focus_kader2.Size = New System.Drawing.Size(60, 60)
        Me.focus_kader2.TabIndex = 793
        Me.focus_kader2.TabStop = False
        Me.focus_kader2.Visible = False
        '
        'lamp
        '
        Me.lamp.BackColor = System.Drawing.Color.Transparent
        Me.lamp.Image = CType(resources.GetObject("lamp.Image"), System.Drawing.Image)
        Me.lamp.Location = New System.Drawing.Point(501, 333)
        Me.lamp.Name = "lamp"
        Me.lamp.Size = New System.Drawing.Size(22, 32)
        Me.lamp.TabIndex = 797
        Me.lamp.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(459, 348)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 798
        Me.Label1.Text = "Rule 8"
        '
        'new_game
        '
        Me.new_game.BackColor = System.Drawing.Color.Transparent
        Me.new_game.Image = CType(resources.GetObject("new_game.Image"), System.Drawing.Image)
        Me.new_game.Location = New System.Drawing.Point(36, 325)
        Me.new_game.Name = "new_game"
        Me.new_game.Size = New System.Drawing.Size(107, 26)
        Me.new_game.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.new_game.TabIndex = 792
        Me.new_game.TabStop = False
        '
        'focus_rood
        '
        Me.focus_rood.BackColor = System.Drawing.Color.Transparent
        Me.focus_rood.Image = CType(resources.GetObject("focus_rood.Image"), System.Drawing.Image)
        Me.focus_rood.Location = New System.Drawing.Point(36, 359)
        Me.focus_rood.Name = "focus_rood"
        Me.focus_rood.Size = New System.Drawing.Size(60, 60)
        Me.focus_rood.TabIndex = 799
        Me.focus_rood.TabStop = False
        Me.focus_rood.Visible = False
        '
        'yield
        '
        Me.yield.BackColor = System.Drawing.Color.Transparent
        Me.yield.Image = CType(resources.GetObject("yield.Image"), System.Drawing.Image)
        Me.yield.Location = New System.Drawing.Point(70, 423)
        Me.yield.Name = "yield"
        Me.yield.Size = New System.Drawing.Size(62, 24)
        Me.yield.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.yield.TabIndex = 800
        Me.yield.TabStop = False
        '
        'pb_yield
        '
        Me.pb_yield.BackColor = System.Drawing.Color.Transparent
        Me.pb_yield.Image = CType(resources.GetObject("pb_yield.Image"), System.Drawing.Image)
        Me.pb_yield.Location = New System.Drawing.Point(20, 418)
        Me.pb_yield.Name = "pb_yield"
        Me.pb_yield.Size = New System.Drawing.Size(34, 32)
        Me.pb_yield.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_yield.TabIndex = 801
        Me.pb_yield.TabStop = False
        '
        'draw
        '
        Me.draw.BackColor = System.Drawing.Color.Transparent
        Me.draw.Image = CType(resources.GetObject("draw.Image"), System.Drawing.Image)
        Me.draw.Location = New System.Drawing.Point(72, 469)
        Me.draw.Name = "draw"
        Me.draw.Size = New System.Drawing.Size(62, 24)
        Me.draw.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.draw.TabIndex = 803
        Me.draw.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(14, 468)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(56, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 802
        Me.PictureBox2.TabStop = False
        '
        'MainFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(867, 549)
        Me.Controls.Add(Me.draw)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.pb_yield)
        Me.Controls.Add(Me.yield)
        Me.Controls.Add(Me.focus_rood)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lamp)
        Me.Controls.Add(Me.focus_kader2)
        Me.Controls.Add(Me.new_game)
        Me.Controls.Add(Me.move_options)
        Me.Controls.Add(Me.silver_moves)
        Me.Controls.Add(Me.gold_moves)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.undo)
        Me.Controls.Add(Me.pb_temp)
        Me.Controls.Add(Me.focus_kader)
        Me.Controls.Add(Me.c_s22_g34)
        Me.Controls.Add(Me.c_s23_g35)
        Me.Controls.Add(Me.c_s24_g36)
        Me.Controls.Add(Me.c_s14_g26)
        Me.Controls.Add(Me.c_s15_g27)
        Me.Controls.Add(Me.c_s16_g28)
        Me.Controls.Add(Me.c_s17_g29)
        Me.Controls.Add(Me.c_s18_g30)
        Me.Controls.Add(Me.c_s19_g31)
        Me.Controls.Add(Me.c_s20_g32)
        Me.Controls.Add(Me.c_s21_g33)
        Me.Controls.Add(Me.c_s13_g25)
        Me.Controls.Add(Me.c_s27_g15)
        Me.Controls.Add(Me.c_s26_g14)
        Me.Controls.Add(Me.c_s25_g13)
        Me.Controls.Add(Me.c_s35_g23)
        Me.Controls.Add(Me.c_s34_g22)
        Me.Controls.Add(Me.c_s33_g21)
        Me.Controls.Add(Me.c_s32_g20)
        Me.Controls.Add(Me.c_s31_g19)
        Me.Controls.Add(Me.c_s30_g18)
        Me.Controls.Add(Me.c_s29_g17)
        Me.Controls.Add(Me.c_s28_g16)
        Me.Controls.Add(Me.c_s36_g24)
        Me.Controls.Add(Me.c_s03_g39)
        Me.Controls.Add(Me.c_s02_g38)
        Me.Controls.Add(Me.c_s01_g37)
        Me.Controls.Add(Me.c_s11_g47)
        Me.Controls.Add(Me.c_s10_g46)
        Me.Controls.Add(Me.c_s09_g45)
        Me.Controls.Add(Me.c_s08_g44)
        Me.Controls.Add(Me.c_s07_g43)
        Me.Controls.Add(Me.c_s06_g42)
        Me.Controls.Add(Me.c_s05_g41)
        Me.Controls.Add(Me.c_s04_g40)
        Me.Controls.Add(Me.c_s12_g48)
        Me.Controls.Add(Me.c_s46_g10)
        Me.Controls.Add(Me.c_s47_g11)
        Me.Controls.Add(Me.c_s48_g12)
        Me.Controls.Add(Me.c_s38_g02)
        Me.Controls.Add(Me.c_s39_g03)
        Me.Controls.Add(Me.c_s40_g04)
        Me.Controls.Add(Me.c_s41_g05)
        Me.Controls.Add(Me.c_s42_g06)
        Me.Controls.Add(Me.c_s43_g07)
        Me.Controls.Add(Me.c_s44_g08)
        Me.Controls.Add(Me.c_s45_g09)
        Me.Controls.Add(Me.c_s37_g01)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.WasteBin)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_score)
        Me.Controls.Add(Me.crown)
        Me.Controls.Add(Me.pctCurrPlayer)
        Me.Controls.Add(Me.stick4)
        Me.Controls.Add(Me.btn_cast)
        Me.Controls.Add(Me.stick1)
        Me.Controls.Add(Me.stick2)
        Me.Controls.Add(Me.stick3)
        Me.Controls.Add(Me.MenuStrip)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "MainFrm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tablan"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        CType(Me.crown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctCurrPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stick4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_cast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stick1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stick2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stick3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WasteBin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lbl_status.ResumeLayout(False)
        Me.lbl_status.PerformLayout()
        CType(Me.c_s37_g01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s45_g09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s44_g08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s43_g07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s42_g06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s41_g05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s40_g04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s39_g03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s38_g02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s48_g12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s47_g11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s46_g10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s03_g39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s02_g38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s01_g37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s11_g47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s10_g46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s09_g45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s08_g44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s07_g43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s06_g42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s05_g41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s04_g40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s12_g48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s27_g15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s26_g14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s25_g13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s35_g23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s34_g22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s33_g21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s32_g20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s31_g19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s30_g18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s29_g17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s28_g16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s36_g24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s22_g34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s23_g35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s24_g36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s14_g26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s15_g27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s16_g28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s17_g29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s18_g30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s19_g31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s20_g32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s21_g33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.c_s13_g25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.focus_kader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_temp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.move_options, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.undo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.focus_kader2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lamp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.new_game, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.focus_rood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.yield, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.draw, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
