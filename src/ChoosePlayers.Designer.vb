<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChoosePlayers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChoosePlayers))
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_player2 = New System.Windows.Forms.Label()
        Me.Lbl_opponent_type = New System.Windows.Forms.Label()
        Me.lbl_alias = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb_silver = New System.Windows.Forms.ComboBox()
        Me.txt_alias_player2 = New System.Windows.Forms.TextBox()
        Me.txt_alias_player1 = New System.Windows.Forms.TextBox()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.pb_silver = New System.Windows.Forms.PictureBox()
        Me.pb_gold = New System.Windows.Forms.PictureBox()
        Me.cmb_gold = New System.Windows.Forms.ComboBox()
        Me.chk_option = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.pb_silver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_gold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Name or Alias of Player:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(159, 133)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Player Type:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "(Gold)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Player 1:"
        '
        'lbl_player2
        '
        Me.lbl_player2.AutoSize = True
        Me.lbl_player2.Location = New System.Drawing.Point(28, 157)
        Me.lbl_player2.Name = "lbl_player2"
        Me.lbl_player2.Size = New System.Drawing.Size(39, 13)
        Me.lbl_player2.TabIndex = 45
        Me.lbl_player2.Text = "(Silver)"
        '
        'Lbl_opponent_type
        '
        Me.Lbl_opponent_type.AutoSize = True
        Me.Lbl_opponent_type.Location = New System.Drawing.Point(159, 40)
        Me.Lbl_opponent_type.Name = "Lbl_opponent_type"
        Me.Lbl_opponent_type.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_opponent_type.TabIndex = 44
        Me.Lbl_opponent_type.Text = "Player Type:"
        '
        'lbl_alias
        '
        Me.lbl_alias.AutoSize = True
        Me.lbl_alias.Location = New System.Drawing.Point(320, 40)
        Me.lbl_alias.Name = "lbl_alias"
        Me.lbl_alias.Size = New System.Drawing.Size(119, 13)
        Me.lbl_alias.TabIndex = 43
        Me.lbl_alias.Text = "Name or Alias of Player:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Player 2:"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(33, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(415, 1)
        Me.Label2.TabIndex = 41
        '
        'cmb_silver
        '
        Me.cmb_silver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_silver.FormattingEnabled = True
        Me.cmb_silver.Items.AddRange(New Object() {"Human Opponent", "Computer Opponent"})
        Me.cmb_silver.Location = New System.Drawing.Point(160, 149)
        Me.cmb_silver.Name = "cmb_silver"
        Me.cmb_silver.Size = New System.Drawing.Size(152, 21)
        Me.cmb_silver.TabIndex = 40
        '
        'txt_alias_player2
        '
        Me.txt_alias_player2.Location = New System.Drawing.Point(323, 150)
        Me.txt_alias_player2.MaxLength = 25
        Me.txt_alias_player2.Name = "txt_alias_player2"
        Me.txt_alias_player2.Size = New System.Drawing.Size(129, 20)
        Me.txt_alias_player2.TabIndex = 39
        Me.txt_alias_player2.Text = "Player2"
        '
        'txt_alias_player1
        '
        Me.txt_alias_player1.Location = New System.Drawing.Point(323, 58)
        Me.txt_alias_player1.MaxLength = 25
        Me.txt_alias_player1.Name = "txt_alias_player1"
        Me.txt_alias_player1.Size = New System.Drawing.Size(129, 20)
        Me.txt_alias_player1.TabIndex = 38
        Me.txt_alias_player1.Text = "Player1"
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(37, 287)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_cancel.TabIndex = 37
        Me.btn_cancel.Text = "&Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(349, 287)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(82, 25)
        Me.btn_ok.TabIndex = 36
        Me.btn_ok.Text = "&Start game"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'pb_silver
        '
        Me.pb_silver.BackColor = System.Drawing.Color.Transparent
        Me.pb_silver.Image = CType(resources.GetObject("pb_silver.Image"), System.Drawing.Image)
        Me.pb_silver.Location = New System.Drawing.Point(90, 120)
        Me.pb_silver.Name = "pb_silver"
        Me.pb_silver.Size = New System.Drawing.Size(50, 50)
        Me.pb_silver.TabIndex = 53
        Me.pb_silver.TabStop = False
        '
        'pb_gold
        '
        Me.pb_gold.BackColor = System.Drawing.Color.Transparent
        Me.pb_gold.Image = CType(resources.GetObject("pb_gold.Image"), System.Drawing.Image)
        Me.pb_gold.Location = New System.Drawing.Point(90, 28)
        Me.pb_gold.Name = "pb_gold"
        Me.pb_gold.Size = New System.Drawing.Size(50, 50)
        Me.pb_gold.TabIndex = 52
        Me.pb_gold.TabStop = False
        '
        'cmb_gold
        '
        Me.cmb_gold.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_gold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_gold.ForeColor = System.Drawing.Color.Black
        Me.cmb_gold.FormattingEnabled = True
        Me.cmb_gold.Items.AddRange(New Object() {"Human Opponent", "Computer Opponent"})
        Me.cmb_gold.Location = New System.Drawing.Point(162, 57)
        Me.cmb_gold.Name = "cmb_gold"
        Me.cmb_gold.Size = New System.Drawing.Size(152, 21)
        Me.cmb_gold.TabIndex = 54
        '
        'chk_option
        '
        Me.chk_option.AutoSize = True
        Me.chk_option.Location = New System.Drawing.Point(11, 21)
        Me.chk_option.Name = "chk_option"
        Me.chk_option.Size = New System.Drawing.Size(459, 17)
        Me.chk_option.TabIndex = 55
        Me.chk_option.Text = "Squares on the enemy home row must be occupied in order, starting with the furthe" & _
    "st square"
        Me.chk_option.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_option)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(31, 211)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 70)
        Me.GroupBox1.TabIndex = 56
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Additional Game Option (Rule 8 - Lenghtens the Game)"
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(36, 188)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(415, 1)
        Me.Label7.TabIndex = 57
        '
        'ChoosePlayers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(531, 327)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmb_gold)
        Me.Controls.Add(Me.pb_silver)
        Me.Controls.Add(Me.pb_gold)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_player2)
        Me.Controls.Add(Me.Lbl_opponent_type)
        Me.Controls.Add(Me.lbl_alias)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmb_silver)
        Me.Controls.Add(Me.txt_alias_player2)
        Me.Controls.Add(Me.txt_alias_player1)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ChoosePlayers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ChoosePlayers"
        CType(Me.pb_silver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_gold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_player2 As System.Windows.Forms.Label
    Friend WithEvents Lbl_opponent_type As System.Windows.Forms.Label
    Friend WithEvents lbl_alias As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_silver As System.Windows.Forms.ComboBox
    Friend WithEvents txt_alias_player2 As System.Windows.Forms.TextBox
    Friend WithEvents txt_alias_player1 As System.Windows.Forms.TextBox
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents pb_silver As System.Windows.Forms.PictureBox
    Friend WithEvents pb_gold As System.Windows.Forms.PictureBox
    Friend WithEvents cmb_gold As System.Windows.Forms.ComboBox
    Friend WithEvents chk_option As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
