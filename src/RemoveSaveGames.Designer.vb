<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RemoveSaveGames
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
        Me.lbl_batch_list = New System.Windows.Forms.Label()
        Me.lv = New System.Windows.Forms.ListView()
        Me.Game_ID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TimeStamp = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Description = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btn_remove = New System.Windows.Forms.Button()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.lbl_status = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbl_status.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_batch_list
        '
        Me.lbl_batch_list.AutoSize = True
        Me.lbl_batch_list.Location = New System.Drawing.Point(24, 18)
        Me.lbl_batch_list.Name = "lbl_batch_list"
        Me.lbl_batch_list.Size = New System.Drawing.Size(180, 13)
        Me.lbl_batch_list.TabIndex = 0
        Me.lbl_batch_list.Text = "Saved Games currently in Database:"
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Game_ID, Me.TimeStamp, Me.Description})
        Me.lv.FullRowSelect = True
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(27, 34)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(486, 156)
        Me.lv.TabIndex = 1
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'Game_ID
        '
        Me.Game_ID.Text = "Game ID"
        '
        'TimeStamp
        '
        Me.TimeStamp.Text = "Time Stamp"
        Me.TimeStamp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeStamp.Width = 120
        '
        'Description
        '
        Me.Description.Text = "Description"
        Me.Description.Width = 400
        '
        'btn_remove
        '
        Me.btn_remove.Location = New System.Drawing.Point(27, 202)
        Me.btn_remove.Name = "btn_remove"
        Me.btn_remove.Size = New System.Drawing.Size(161, 27)
        Me.btn_remove.TabIndex = 2
        Me.btn_remove.Text = "&Remove Saved Game"
        Me.btn_remove.UseVisualStyleBackColor = True
        '
        'btn_exit
        '
        Me.btn_exit.Location = New System.Drawing.Point(425, 202)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(88, 27)
        Me.btn_exit.TabIndex = 3
        Me.btn_exit.Text = "Exit"
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'lbl_status
        '
        Me.lbl_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.lbl_status.Location = New System.Drawing.Point(0, 242)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(547, 22)
        Me.lbl_status.TabIndex = 4
        Me.lbl_status.Text = "StatusStrip1"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 17)
        '
        'RemoveSaveGames
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_batch_list)
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.btn_remove)
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.lbl_status)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "RemoveSaveGames"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Remove Saved Game"
        Me.lbl_status.ResumeLayout(False)
        Me.lbl_status.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_batch_list As System.Windows.Forms.Label
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents Game_ID As System.Windows.Forms.ColumnHeader
    Friend WithEvents TimeStamp As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_remove As System.Windows.Forms.Button
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents lbl_status As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
End Class
