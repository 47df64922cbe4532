<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveGame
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
        Me.grp_save = New System.Windows.Forms.GroupBox()
        Me.lbl_game_id = New System.Windows.Forms.Label()
        Me.txt_game_id = New System.Windows.Forms.TextBox()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.txt_description = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.lbl_status = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grp_save.SuspendLayout()
        Me.lbl_status.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_save
        '
        Me.grp_save.Controls.Add(Me.lbl_game_id)
        Me.grp_save.Controls.Add(Me.txt_game_id)
        Me.grp_save.Controls.Add(Me.lbl_description)
        Me.grp_save.Controls.Add(Me.txt_description)
        Me.grp_save.Location = New System.Drawing.Point(12, 12)
        Me.grp_save.Name = "grp_save"
        Me.grp_save.Size = New System.Drawing.Size(486, 72)
        Me.grp_save.TabIndex = 0
        Me.grp_save.TabStop = False
        Me.grp_save.Text = "Save Current Game as:"
        '
        'lbl_game_id
        '
        Me.lbl_game_id.AutoSize = True
        Me.lbl_game_id.Location = New System.Drawing.Point(6, 20)
        Me.lbl_game_id.Name = "lbl_game_id"
        Me.lbl_game_id.Size = New System.Drawing.Size(49, 13)
        Me.lbl_game_id.TabIndex = 0
        Me.lbl_game_id.Text = "Game ID"
        '
        'txt_game_id
        '
        Me.txt_game_id.Location = New System.Drawing.Point(6, 38)
        Me.txt_game_id.Name = "txt_game_id"
        Me.txt_game_id.ReadOnly = True
        Me.txt_game_id.Size = New System.Drawing.Size(71, 20)
        Me.txt_game_id.TabIndex = 1
        Me.txt_game_id.TabStop = False
        Me.txt_game_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_description
        '
        Me.lbl_description.AutoSize = True
        Me.lbl_description.Location = New System.Drawing.Point(83, 20)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(60, 13)
        Me.lbl_description.TabIndex = 2
        Me.lbl_description.Text = "Description"
        '
        'txt_description
        '
        Me.txt_description.Location = New System.Drawing.Point(83, 38)
        Me.txt_description.Name = "txt_description"
        Me.txt_description.Size = New System.Drawing.Size(397, 20)
        Me.txt_description.TabIndex = 3
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 96)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(88, 27)
        Me.btn_save.TabIndex = 1
        Me.btn_save.Text = "&Save"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'btn_cancel
        '
        Me.btn_cancel.Location = New System.Drawing.Point(410, 96)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(88, 27)
        Me.btn_cancel.TabIndex = 2
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'lbl_status
        '
        Me.lbl_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.lbl_status.Location = New System.Drawing.Point(0, 136)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(510, 22)
        Me.lbl_status.TabIndex = 3
        Me.lbl_status.Text = "StatusStrip1"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 17)
        '
        'SaveGame
        '
        Me.AcceptButton = Me.btn_save
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 158)
        Me.ControlBox = False
        Me.Controls.Add(Me.grp_save)
        Me.Controls.Add(Me.btn_save)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.lbl_status)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SaveGame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Current Game"
        Me.grp_save.ResumeLayout(False)
        Me.grp_save.PerformLayout()
        Me.lbl_status.ResumeLayout(False)
        Me.lbl_status.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grp_save As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_game_id As System.Windows.Forms.Label
    Friend WithEvents txt_game_id As System.Windows.Forms.TextBox
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents txt_description As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_status As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
End Class
