<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Graphics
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graphics))
        Me.pb_gold = New System.Windows.Forms.PictureBox()
        Me.pb_silver = New System.Windows.Forms.PictureBox()
        Me.pb_grey = New System.Windows.Forms.PictureBox()
        Me.stick_back = New System.Windows.Forms.PictureBox()
        Me.stick_front = New System.Windows.Forms.PictureBox()
        Me.pb_cast_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_cast_disabled = New System.Windows.Forms.PictureBox()
        Me.pb_cast_enabled = New System.Windows.Forms.PictureBox()
        Me.pb_rollback_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_rollback_active = New System.Windows.Forms.PictureBox()
        Me.pb_rollback_inactive = New System.Windows.Forms.PictureBox()
        Me.pb_moves_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_moves_disabled = New System.Windows.Forms.PictureBox()
        Me.pb_moves_enabled = New System.Windows.Forms.PictureBox()
        Me.pb_new_game_active = New System.Windows.Forms.PictureBox()
        Me.pb_new_game_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pointer = New System.Windows.Forms.PictureBox()
        Me.pb_ghost = New System.Windows.Forms.PictureBox()
        Me.pb_lampuit = New System.Windows.Forms.PictureBox()
        Me.pb_lampaan = New System.Windows.Forms.PictureBox()
        Me.pb_yield_active = New System.Windows.Forms.PictureBox()
        Me.pb_yield_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_draw_active = New System.Windows.Forms.PictureBox()
        Me.pb_draw_gotfocus = New System.Windows.Forms.PictureBox()
        Me.pb_draw_inactive = New System.Windows.Forms.PictureBox()
        Me.pb_yield_inactive = New System.Windows.Forms.PictureBox()
        CType(Me.pb_gold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_silver, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_grey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stick_back, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stick_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_cast_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_cast_disabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_cast_enabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_rollback_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_rollback_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_rollback_inactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_moves_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_moves_disabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_moves_enabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new_game_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_new_game_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pointer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_ghost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_lampuit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_lampaan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_draw_active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_draw_gotfocus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_draw_inactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_yield_inactive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb_gold
        '
        Me.pb_gold.BackColor = System.Drawing.Color.Transparent
        Me.pb_gold.Image = CType(resources.GetObject("pb_gold.Image"), System.Drawing.Image)
        Me.pb_gold.Location = New System.Drawing.Point(12, 12)
        Me.pb_gold.Name = "pb_gold"
        Me.pb_gold.Size = New System.Drawing.Size(60, 60)
        Me.pb_gold.TabIndex = 733
        Me.pb_gold.TabStop = False
        '
        'pb_silver
        '
        Me.pb_silver.BackColor = System.Drawing.Color.Transparent
        Me.pb_silver.Image = CType(resources.GetObject("pb_silver.Image"), System.Drawing.Image)
        Me.pb_silver.Location = New System.Drawing.Point(78, 12)
        Me.pb_silver.Name = "pb_silver"
        Me.pb_silver.Size = New System.Drawing.Size(60, 60)
        Me.pb_silver.TabIndex = 746
        Me.pb_silver.TabStop = False
        '
        'pb_grey
        '
        Me.pb_grey.BackColor = System.Drawing.Color.Transparent
        Me.pb_grey.Image = CType(resources.GetObject("pb_grey.Image"), System.Drawing.Image)
        Me.pb_grey.InitialImage = CType(resources.GetObject("pb_grey.InitialImage"), System.Drawing.Image)
        Me.pb_grey.Location = New System.Drawing.Point(144, 12)
        Me.pb_grey.Name = "pb_grey"
        Me.pb_grey.Size = New System.Drawing.Size(60, 60)
        Me.pb_grey.TabIndex = 747
        Me.pb_grey.TabStop = False
        '
        'stick_back
        '
        Me.stick_back.BackColor = System.Drawing.Color.Transparent
        Me.stick_back.Image = CType(resources.GetObject("stick_back.Image"), System.Drawing.Image)
        Me.stick_back.Location = New System.Drawing.Point(221, 12)
        Me.stick_back.Name = "stick_back"
        Me.stick_back.Size = New System.Drawing.Size(170, 22)
        Me.stick_back.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick_back.TabIndex = 749
        Me.stick_back.TabStop = False
        '
        'stick_front
        '
        Me.stick_front.BackColor = System.Drawing.Color.Transparent
        Me.stick_front.Image = CType(resources.GetObject("stick_front.Image"), System.Drawing.Image)
        Me.stick_front.Location = New System.Drawing.Point(221, 40)
        Me.stick_front.Name = "stick_front"
        Me.stick_front.Size = New System.Drawing.Size(170, 22)
        Me.stick_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.stick_front.TabIndex = 748
        Me.stick_front.TabStop = False
        '
        'pb_cast_gotfocus
        '
        Me.pb_cast_gotfocus.Image = CType(resources.GetObject("pb_cast_gotfocus.Image"), System.Drawing.Image)
        Me.pb_cast_gotfocus.Location = New System.Drawing.Point(12, 124)
        Me.pb_cast_gotfocus.Name = "pb_cast_gotfocus"
        Me.pb_cast_gotfocus.Size = New System.Drawing.Size(135, 26)
        Me.pb_cast_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_cast_gotfocus.TabIndex = 752
        Me.pb_cast_gotfocus.TabStop = False
        '
        'pb_cast_disabled
        '
        Me.pb_cast_disabled.Image = CType(resources.GetObject("pb_cast_disabled.Image"), System.Drawing.Image)
        Me.pb_cast_disabled.Location = New System.Drawing.Point(12, 156)
        Me.pb_cast_disabled.Name = "pb_cast_disabled"
        Me.pb_cast_disabled.Size = New System.Drawing.Size(135, 26)
        Me.pb_cast_disabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_cast_disabled.TabIndex = 751
        Me.pb_cast_disabled.TabStop = False
        '
        'pb_cast_enabled
        '
        Me.pb_cast_enabled.Image = CType(resources.GetObject("pb_cast_enabled.Image"), System.Drawing.Image)
        Me.pb_cast_enabled.Location = New System.Drawing.Point(12, 92)
        Me.pb_cast_enabled.Name = "pb_cast_enabled"
        Me.pb_cast_enabled.Size = New System.Drawing.Size(135, 26)
        Me.pb_cast_enabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_cast_enabled.TabIndex = 750
        Me.pb_cast_enabled.TabStop = False
        '
        'pb_rollback_gotfocus
        '
        Me.pb_rollback_gotfocus.Image = CType(resources.GetObject("pb_rollback_gotfocus.Image"), System.Drawing.Image)
        Me.pb_rollback_gotfocus.Location = New System.Drawing.Point(163, 124)
        Me.pb_rollback_gotfocus.Name = "pb_rollback_gotfocus"
        Me.pb_rollback_gotfocus.Size = New System.Drawing.Size(91, 26)
        Me.pb_rollback_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_rollback_gotfocus.TabIndex = 755
        Me.pb_rollback_gotfocus.TabStop = False
        '
        'pb_rollback_active
        '
        Me.pb_rollback_active.Image = CType(resources.GetObject("pb_rollback_active.Image"), System.Drawing.Image)
        Me.pb_rollback_active.Location = New System.Drawing.Point(163, 156)
        Me.pb_rollback_active.Name = "pb_rollback_active"
        Me.pb_rollback_active.Size = New System.Drawing.Size(91, 26)
        Me.pb_rollback_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_rollback_active.TabIndex = 754
        Me.pb_rollback_active.TabStop = False
        '
        'pb_rollback_inactive
        '
        Me.pb_rollback_inactive.Image = CType(resources.GetObject("pb_rollback_inactive.Image"), System.Drawing.Image)
        Me.pb_rollback_inactive.Location = New System.Drawing.Point(163, 92)
        Me.pb_rollback_inactive.Name = "pb_rollback_inactive"
        Me.pb_rollback_inactive.Size = New System.Drawing.Size(91, 26)
        Me.pb_rollback_inactive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_rollback_inactive.TabIndex = 753
        Me.pb_rollback_inactive.TabStop = False
        '
        'pb_moves_gotfocus
        '
        Me.pb_moves_gotfocus.Image = CType(resources.GetObject("pb_moves_gotfocus.Image"), System.Drawing.Image)
        Me.pb_moves_gotfocus.Location = New System.Drawing.Point(260, 156)
        Me.pb_moves_gotfocus.Name = "pb_moves_gotfocus"
        Me.pb_moves_gotfocus.Size = New System.Drawing.Size(200, 26)
        Me.pb_moves_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_moves_gotfocus.TabIndex = 756
        Me.pb_moves_gotfocus.TabStop = False
        '
        'pb_moves_disabled
        '
        Me.pb_moves_disabled.Image = CType(resources.GetObject("pb_moves_disabled.Image"), System.Drawing.Image)
        Me.pb_moves_disabled.Location = New System.Drawing.Point(260, 124)
        Me.pb_moves_disabled.Name = "pb_moves_disabled"
        Me.pb_moves_disabled.Size = New System.Drawing.Size(200, 26)
        Me.pb_moves_disabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_moves_disabled.TabIndex = 757
        Me.pb_moves_disabled.TabStop = False
        '
        'pb_moves_enabled
        '
        Me.pb_moves_enabled.Image = CType(resources.GetObject("pb_moves_enabled.Image"), System.Drawing.Image)
        Me.pb_moves_enabled.Location = New System.Drawing.Point(260, 91)
        Me.pb_moves_enabled.Name = "pb_moves_enabled"
        Me.pb_moves_enabled.Size = New System.Drawing.Size(200, 26)
        Me.pb_moves_enabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_moves_enabled.TabIndex = 758
        Me.pb_moves_enabled.TabStop = False
        '
        'pb_new_game_active
        '
        Me.pb_new_game_active.Image = CType(resources.GetObject("pb_new_game_active.Image"), System.Drawing.Image)
        Me.pb_new_game_active.Location = New System.Drawing.Point(317, 202)
        Me.pb_new_game_active.Name = "pb_new_game_active"
        Me.pb_new_game_active.Size = New System.Drawing.Size(107, 26)
        Me.pb_new_game_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_new_game_active.TabIndex = 759
        Me.pb_new_game_active.TabStop = False
        '
        'pb_new_game_gotfocus
        '
        Me.pb_new_game_gotfocus.Image = CType(resources.GetObject("pb_new_game_gotfocus.Image"), System.Drawing.Image)
        Me.pb_new_game_gotfocus.Location = New System.Drawing.Point(317, 234)
        Me.pb_new_game_gotfocus.Name = "pb_new_game_gotfocus"
        Me.pb_new_game_gotfocus.Size = New System.Drawing.Size(107, 26)
        Me.pb_new_game_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_new_game_gotfocus.TabIndex = 760
        Me.pb_new_game_gotfocus.TabStop = False
        '
        'pointer
        '
        Me.pointer.BackColor = System.Drawing.Color.Transparent
        Me.pointer.Image = CType(resources.GetObject("pointer.Image"), System.Drawing.Image)
        Me.pointer.InitialImage = CType(resources.GetObject("pointer.InitialImage"), System.Drawing.Image)
        Me.pointer.Location = New System.Drawing.Point(249, 202)
        Me.pointer.Name = "pointer"
        Me.pointer.Size = New System.Drawing.Size(60, 60)
        Me.pointer.TabIndex = 794
        Me.pointer.TabStop = False
        '
        'pb_ghost
        '
        Me.pb_ghost.BackColor = System.Drawing.Color.Transparent
        Me.pb_ghost.Image = CType(resources.GetObject("pb_ghost.Image"), System.Drawing.Image)
        Me.pb_ghost.InitialImage = CType(resources.GetObject("pb_ghost.InitialImage"), System.Drawing.Image)
        Me.pb_ghost.Location = New System.Drawing.Point(420, 12)
        Me.pb_ghost.Name = "pb_ghost"
        Me.pb_ghost.Size = New System.Drawing.Size(60, 60)
        Me.pb_ghost.TabIndex = 795
        Me.pb_ghost.TabStop = False
        '
        'pb_lampuit
        '
        Me.pb_lampuit.Image = CType(resources.GetObject("pb_lampuit.Image"), System.Drawing.Image)
        Me.pb_lampuit.Location = New System.Drawing.Point(458, 209)
        Me.pb_lampuit.Name = "pb_lampuit"
        Me.pb_lampuit.Size = New System.Drawing.Size(22, 32)
        Me.pb_lampuit.TabIndex = 796
        Me.pb_lampuit.TabStop = False
        '
        'pb_lampaan
        '
        Me.pb_lampaan.Image = CType(resources.GetObject("pb_lampaan.Image"), System.Drawing.Image)
        Me.pb_lampaan.Location = New System.Drawing.Point(495, 209)
        Me.pb_lampaan.Name = "pb_lampaan"
        Me.pb_lampaan.Size = New System.Drawing.Size(22, 32)
        Me.pb_lampaan.TabIndex = 797
        Me.pb_lampaan.TabStop = False
        '
        'pb_yield_active
        '
        Me.pb_yield_active.Image = CType(resources.GetObject("pb_yield_active.Image"), System.Drawing.Image)
        Me.pb_yield_active.Location = New System.Drawing.Point(131, 217)
        Me.pb_yield_active.Name = "pb_yield_active"
        Me.pb_yield_active.Size = New System.Drawing.Size(62, 24)
        Me.pb_yield_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_yield_active.TabIndex = 803
        Me.pb_yield_active.TabStop = False
        '
        'pb_yield_gotfocus
        '
        Me.pb_yield_gotfocus.Image = CType(resources.GetObject("pb_yield_gotfocus.Image"), System.Drawing.Image)
        Me.pb_yield_gotfocus.Location = New System.Drawing.Point(131, 247)
        Me.pb_yield_gotfocus.Name = "pb_yield_gotfocus"
        Me.pb_yield_gotfocus.Size = New System.Drawing.Size(62, 24)
        Me.pb_yield_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_yield_gotfocus.TabIndex = 802
        Me.pb_yield_gotfocus.TabStop = False
        '
        'pb_draw_active
        '
        Me.pb_draw_active.BackColor = System.Drawing.Color.Transparent
        Me.pb_draw_active.Image = CType(resources.GetObject("pb_draw_active.Image"), System.Drawing.Image)
        Me.pb_draw_active.Location = New System.Drawing.Point(12, 217)
        Me.pb_draw_active.Name = "pb_draw_active"
        Me.pb_draw_active.Size = New System.Drawing.Size(62, 24)
        Me.pb_draw_active.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_draw_active.TabIndex = 801
        Me.pb_draw_active.TabStop = False
        '
        'pb_draw_gotfocus
        '
        Me.pb_draw_gotfocus.BackColor = System.Drawing.Color.Transparent
        Me.pb_draw_gotfocus.Image = CType(resources.GetObject("pb_draw_gotfocus.Image"), System.Drawing.Image)
        Me.pb_draw_gotfocus.Location = New System.Drawing.Point(12, 247)
        Me.pb_draw_gotfocus.Name = "pb_draw_gotfocus"
        Me.pb_draw_gotfocus.Size = New System.Drawing.Size(62, 24)
        Me.pb_draw_gotfocus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_draw_gotfocus.TabIndex = 800
        Me.pb_draw_gotfocus.TabStop = False
        '
        'pb_draw_inactive
        '
        Me.pb_draw_inactive.BackColor = System.Drawing.Color.Transparent
        Me.pb_draw_inactive.Image = CType(resources.GetObject("pb_draw_inactive.Image"), System.Drawing.Image)
        Me.pb_draw_inactive.Location = New System.Drawing.Point(12, 187)
        Me.pb_draw_inactive.Name = "pb_draw_inactive"
        Me.pb_draw_inactive.Size = New System.Drawing.Size(62, 24)
        Me.pb_draw_inactive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_draw_inactive.TabIndex = 799
        Me.pb_draw_inactive.TabStop = False
        '
        'pb_yield_inactive
        '
        Me.pb_yield_inactive.Image = CType(resources.GetObject("pb_yield_inactive.Image"), System.Drawing.Image)
        Me.pb_yield_inactive.Location = New System.Drawing.Point(131, 186)
        Me.pb_yield_inactive.Name = "pb_yield_inactive"
        Me.pb_yield_inactive.Size = New System.Drawing.Size(62, 24)
        Me.pb_yield_inactive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pb_yield_inactive.TabIndex = 798
        Me.pb_yield_inactive.TabStop = False
        '
        'Graphics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(559, 330)
        Me.Controls.Add(Me.pb_yield_active)
        Me.Controls.Add(Me.pb_yield_gotfocus)
        Me.Controls.Add(Me.pb_draw_active)
        Me.Controls.Add(Me.pb_draw_gotfocus)
        Me.Controls.Add(Me.pb_draw_inactive)
        Me.Controls.Add(Me.pb_yield_inactive)
        Me.Controls.Add(Me.pb_lampaan)
        Me.Controls.Add(Me.pb_lampuit)
        Me.Controls.Add(Me.pb_ghost)
        Me.Controls.Add(Me.pointer)
        Me.Controls.Add(Me.pb_new_game_gotfocus)
        Me.Controls.Add(Me.pb_new_game_active)
        Me.Controls.Add(Me.pb_moves_gotfocus)
        Me.Controls.Add(Me.pb_moves_disabled)
        Me.Controls.Add(Me.pb_moves_enabled)
        Me.Controls.Add(Me.pb_rollback_gotfocus)
        Me.Controls.Add(Me.pb_rollback_active)
        Me.Controls.Add(Me.pb_rollback_inactive)
        Me.Controls.Add(Me.pb_cast_gotfocus)
        Me.Controls.Add(Me.pb_cast_disabled)
        Me.Controls.Add(Me.pb_cast_enabled)
        Me.Controls.Add(Me.stick_back)
        Me.Controls.Add(Me.stick_front)
        Me.Controls.Add(Me.pb_grey)
        Me.Controls.Add(Me.pb_silver)
        Me.Controls.Add(Me.pb_gold)
        Me.Name = "Graphics"
        Me.Text = "Graphics"
        CType(Me.pb_gold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_silver, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_grey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stick_back, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stick_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_cast_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_cast_disabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_cast_enabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_rollback_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_rollback_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_rollback_inactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_moves_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_moves_disabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_moves_enabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new_game_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_new_game_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pointer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_ghost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_lampuit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_lampaan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_draw_active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_draw_gotfocus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_draw_inactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_yield_inactive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pb_gold As System.Windows.Forms.PictureBox
    Friend WithEvents pb_silver As System.Windows.Forms.PictureBox
    Friend WithEvents pb_grey As System.Windows.Forms.PictureBox
    Friend WithEvents stick_back As System.Windows.Forms.PictureBox
    Friend WithEvents stick_front As System.Windows.Forms.PictureBox
    Friend WithEvents pb_cast_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_cast_disabled As System.Windows.Forms.PictureBox
    Friend WithEvents pb_cast_enabled As System.Windows.Forms.PictureBox
    Friend WithEvents pb_rollback_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_rollback_active As System.Windows.Forms.PictureBox
    Friend WithEvents pb_rollback_inactive As System.Windows.Forms.PictureBox
    Friend WithEvents pb_moves_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_moves_disabled As System.Windows.Forms.PictureBox
    Friend WithEvents pb_moves_enabled As System.Windows.Forms.PictureBox
    Friend WithEvents pb_new_game_active As System.Windows.Forms.PictureBox
    Friend WithEvents pb_new_game_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pointer As System.Windows.Forms.PictureBox
    Friend WithEvents pb_ghost As System.Windows.Forms.PictureBox
    Friend WithEvents pb_lampuit As System.Windows.Forms.PictureBox
    Friend WithEvents pb_lampaan As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield_active As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_draw_active As System.Windows.Forms.PictureBox
    Friend WithEvents pb_draw_gotfocus As System.Windows.Forms.PictureBox
    Friend WithEvents pb_draw_inactive As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield_inactive As System.Windows.Forms.PictureBox
End Class
