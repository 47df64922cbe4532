<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk_option = New System.Windows.Forms.CheckBox()
        Me.cmb_gold = New System.Windows.Forms.ComboBox()
        Me.pb_silver = New System.Windows.Forms.PictureBox()
        Me.pb_gold = New System.Windows.Forms.PictureBox()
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
        Me.GroupBox1.SuspendLayout()
        CType(Me.pb_silver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_gold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(37, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(415, 1)
        Me.Label7.TabIndex = 76
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk_option)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox1.Location = New System.Drawing.Point(32, 217)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 70)
        Me.GroupBox1.TabIndex = 75
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Additional Game Option (Rule 8 - Lenghtens the Game)"
        '
        'chk_option
        '
        Me.chk_option.AutoSize = True
        Me.chk_option.Location = New System.Drawing.Point(11, 21)
        Me.chk_option.Name = "chk_option"
        Me.chk_option.Size = New System.Drawing.Size(459, 17)
        Me.chk_option.TabIndex = 55
        Me.chk_option.Text = "Squares on the enemy home row must be occupied in order, starting with the furthest square"
        Me.chk_option.UseVisualStyleBackColor = True
        '
        'cmb_gold
        '
        Me.cmb_gold.BackColor = System.Drawing.SystemColors.Window
        Me.cmb_gold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_gold.ForeColor = System.Drawing.Color.Black
        Me.cmb_gold.FormattingEnabled = True
        Me.cmb_gold.Items.AddRange(New Object() {"Human Opponent", "Computer Opponent"})
        Me.cmb_gold.Location = New System.Drawing.Point(163, 63)
        Me.cmb_gold.Name = "cmb_gold"
        Me.cmb_gold.Size = New System.Drawing.Size(152, 21)
        Me.cmb_gold.TabIndex = 74
        '
        'pb_silver
        '
        Me.pb_silver.BackColor = System.Drawing.Color.Transparent
        Me.pb_silver.Image = CType(resources.GetObject("pb_silver.Image"), System.Drawing.Image)
        Me.pb_silver.Location = New System.Drawing.Point(91, 126)
        Me.pb_silver.Name = "pb_silver"
        Me.pb_silver.Size = New System.Drawing.Size(50, 50)
        Me.pb_silver.TabIndex = 73
        Me.pb_silver.TabStop = False
        '
        'pb_gold
        '
        Me.pb_gold.BackColor = System.Drawing.Color.Transparent
        Me.pb_gold.Image = CType(resources.GetObject("pb_gold.Image"), System.Drawing.Image)
        Me.pb_gold.Location = New System.Drawing.Point(91, 34)
        Me.pb_gold.Name = "pb_gold"
        Me.pb_gold.Size = New System.Drawing.Size(50, 50)
        Me.pb_gold.TabIndex = 72
        Me.pb_gold.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(321, 139)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 13)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "Name or Alias of Player:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(160, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Player Type:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "(Gold)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "Player 1:"
        '
        'lbl_player2
        '
        Me.lbl_player2.AutoSize = True
        Me.lbl_player2.Location = New System.Drawing.Point(29, 163)
        Me.lbl_player2.Name = "lbl_player2"
        Me.lbl_player2.Size = New System.Drawing.Size(39, 13)
        Me.lbl_player2.TabIndex = 67
        Me.lbl_player2.Text = "(Silver)"
        '
        'Lbl_opponent_type
        '
        Me.Lbl_opponent_type.AutoSize = True
        Me.Lbl_opponent_type.Location = New System.Drawing.Point(160, 46)
        Me.Lbl_opponent_type.Name = "Lbl_opponent_type"
        Me.Lbl_opponent_type.Size = New System.Drawing.Size(66, 13)
        Me.Lbl_opponent_type.TabIndex = 66
        Me.Lbl_opponent_type.Text = "Player Type:"
        '
        'lbl_alias
        '
        Me.lbl_alias.AutoSize = True
        Me.lbl_alias.Location = New System.Drawing.Point(321, 46)
        Me.lbl_alias.Name = "lbl_alias"
        Me.lbl_alias.Size = New System.Drawing.Size(119, 13)
        Me.lbl_alias.TabIndex = 65
        Me.lbl_alias.Text = "Name or Alias of Player:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 146)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Player 2:"
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(34, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(415, 1)
        Me.Label2.TabIndex = 63
        '
        'cmb_silver
        '
        Me.cmb_silver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_silver.FormattingEnabled = True
        Me.cmb_silver.Items.AddRange(New Object() {"Human Opponent", "Computer Opponent"})
        Me.cmb_silver.Location = New System.Drawing.Point(161, 155)
        Me.cmb_silver.Name = "cmb_silver"
        Me.cmb_silver.Size = New System.Drawing.Size(152, 21)
        Me.cmb_silver.TabIndex = 62
        '
        'txt_alias_player2
        '
        Me.txt_alias_player2.Location = New System.Drawing.Point(324, 156)
        Me.txt_alias_player2.MaxLength = 25
        Me.txt_alias_player2.Name = "txt_alias_player2"
        Me.txt_alias_player2.Size = New System.Drawing.Size(129, 20)
        Me.txt_alias_player2.TabIndex = 61
        Me.txt_alias_player2.Text = "Player2"
        '
        'txt_alias_player1
        '
        Me.txt_alias_player1.Location = New System.Drawing.Point(324, 64)
        Me.txt_alias_player1.MaxLength = 25
        Me.txt_alias_player1.Name = "txt_alias_player1"
        Me.txt_alias_player1.Size = New System.Drawing.Size(129, 20)
        Me.txt_alias_player1.TabIndex = 60
        Me.txt_alias_player1.Text = "Player1"
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(38, 293)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(115, 23)
        Me.btn_cancel.TabIndex = 59
        Me.btn_cancel.Text = "&Cancel && Close"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(350, 293)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(82, 25)
        Me.btn_ok.TabIndex = 58
        Me.btn_ok.Text = "&Save && Close"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(187, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(488, 338)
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
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Settings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Game Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pb_silver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_gold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_option As System.Windows.Forms.CheckBox
    Friend WithEvents cmb_gold As System.Windows.Forms.ComboBox
    Friend WithEvents pb_silver As System.Windows.Forms.PictureBox
    Friend WithEvents pb_gold As System.Windows.Forms.PictureBox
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
End Class
