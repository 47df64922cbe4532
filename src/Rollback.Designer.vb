<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rollback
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rollback))
        Me.lv = New System.Windows.Forms.ListView()
        Me.Recordnr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MadeBy = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MoveNumber = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Source = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Destination = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Kills = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btn_undo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_selection = New System.Windows.Forms.TextBox()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.lbl_status = New System.Windows.Forms.StatusStrip()
        Me.status = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Txt_Description = New System.Windows.Forms.TextBox()
        Me.chk_restorepoint = New System.Windows.Forms.CheckBox()
        Me.Txt_uitleg = New System.Windows.Forms.TextBox()
        Me.btn_exit = New System.Windows.Forms.Button()
        Me.Score = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Remaing = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1.SuspendLayout()
        Me.lbl_status.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv
        '
        Me.lv.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Recordnr, Me.MadeBy, Me.MoveNumber, Me.Source, Me.Destination, Me.Kills, Me.Score, Me.Remaing})
        Me.lv.FullRowSelect = True
        Me.lv.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv.HideSelection = False
        Me.lv.Location = New System.Drawing.Point(21, 19)
        Me.lv.MultiSelect = False
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(514, 229)
        Me.lv.TabIndex = 1
        Me.lv.UseCompatibleStateImageBehavior = False
        Me.lv.View = System.Windows.Forms.View.Details
        '
        'Recordnr
        '
        Me.Recordnr.Text = "Number"
        '
        'MadeBy
        '
        Me.MadeBy.Text = "Made by"
        Me.MadeBy.Width = 120
        '
        'MoveNumber
        '
        Me.MoveNumber.Text = "Move Nr"
        Me.MoveNumber.Width = 70
        '
        'Source
        '
        Me.Source.Text = "Source"
        Me.Source.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Source.Width = 90
        '
        'Destination
        '
        Me.Destination.Text = "Destination"
        Me.Destination.Width = 90
        '
        'Kills
        '
        Me.Kills.Text = "Kills"
        Me.Kills.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lv)
        Me.GroupBox1.Controls.Add(Me.btn_undo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_selection)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(535, 367)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Move History, most recent on top"
        '
        'btn_undo
        '
        Me.btn_undo.Image = CType(resources.GetObject("btn_undo.Image"), System.Drawing.Image)
        Me.btn_undo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_undo.Location = New System.Drawing.Point(432, 293)
        Me.btn_undo.Name = "btn_undo"
        Me.btn_undo.Size = New System.Drawing.Size(86, 36)
        Me.btn_undo.TabIndex = 5
        Me.btn_undo.Text = "&Rollback"
        Me.btn_undo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_undo.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 262)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "This selection will:"
        '
        'txt_selection
        '
        Me.txt_selection.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txt_selection.Location = New System.Drawing.Point(21, 278)
        Me.txt_selection.Multiline = True
        Me.txt_selection.Name = "txt_selection"
        Me.txt_selection.ReadOnly = True
        Me.txt_selection.Size = New System.Drawing.Size(313, 83)
        Me.txt_selection.TabIndex = 3
        '
        'btn_cancel
        '
        Me.btn_cancel.Image = CType(resources.GetObject("btn_cancel.Image"), System.Drawing.Image)
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.Location = New System.Drawing.Point(574, 21)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(88, 27)
        Me.btn_cancel.TabIndex = 94
        Me.btn_cancel.Tag = ""
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'lbl_status
        '
        Me.lbl_status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.status})
        Me.lbl_status.Location = New System.Drawing.Point(0, 500)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(689, 22)
        Me.lbl_status.TabIndex = 95
        Me.lbl_status.Text = "StatusStrip1"
        '
        'status
        '
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(0, 17)
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Txt_Description)
        Me.GroupBox2.Controls.Add(Me.chk_restorepoint)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 385)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(458, 91)
        Me.GroupBox2.TabIndex = 96
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Optional Restorepoint:"
        '
        'Txt_Description
        '
        Me.Txt_Description.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txt_Description.Enabled = False
        Me.Txt_Description.Location = New System.Drawing.Point(38, 48)
        Me.Txt_Description.Name = "Txt_Description"
        Me.Txt_Description.ReadOnly = True
        Me.Txt_Description.Size = New System.Drawing.Size(360, 20)
        Me.Txt_Description.TabIndex = 6
        '
        'chk_restorepoint
        '
        Me.chk_restorepoint.AutoSize = True
        Me.chk_restorepoint.Location = New System.Drawing.Point(20, 25)
        Me.chk_restorepoint.Name = "chk_restorepoint"
        Me.chk_restorepoint.Size = New System.Drawing.Size(354, 17)
        Me.chk_restorepoint.TabIndex = 0
        Me.chk_restorepoint.Text = "Save current Game position to a Restorepoint before the Rollback as:"
        Me.chk_restorepoint.UseVisualStyleBackColor = True
        '
        'Txt_uitleg
        '
        Me.Txt_uitleg.BackColor = System.Drawing.SystemColors.Control
        Me.Txt_uitleg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Txt_uitleg.Location = New System.Drawing.Point(490, 395)
        Me.Txt_uitleg.Multiline = True
        Me.Txt_uitleg.Name = "Txt_uitleg"
        Me.Txt_uitleg.ReadOnly = True
        Me.Txt_uitleg.Size = New System.Drawing.Size(187, 91)
        Me.Txt_uitleg.TabIndex = 5
        '
        'btn_exit
        '
        Me.btn_exit.Image = CType(resources.GetObject("btn_exit.Image"), System.Drawing.Image)
        Me.btn_exit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_exit.Location = New System.Drawing.Point(574, 346)
        Me.btn_exit.Name = "btn_exit"
        Me.btn_exit.Size = New System.Drawing.Size(88, 27)
        Me.btn_exit.TabIndex = 98
        Me.btn_exit.Tag = ""
        Me.btn_exit.Text = "Exit"
        Me.btn_exit.UseVisualStyleBackColor = True
        '
        'Score
        '
        Me.Score.Text = "Score"
        '
        'Remaing
        '
        Me.Remaing.Text = "Remaining Score"
        Me.Remaing.Width = 100
        '
        'Rollback
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 522)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_exit)
        Me.Controls.Add(Me.Txt_uitleg)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lbl_status)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "Rollback"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rollback to Previous Move"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.lbl_status.ResumeLayout(False)
        Me.lbl_status.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv As System.Windows.Forms.ListView
    Friend WithEvents MadeBy As System.Windows.Forms.ColumnHeader
    Friend WithEvents MoveNumber As System.Windows.Forms.ColumnHeader
    Friend WithEvents Source As System.Windows.Forms.ColumnHeader
    Friend WithEvents Destination As System.Windows.Forms.ColumnHeader
    Friend WithEvents Kills As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_undo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_status As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_Description As System.Windows.Forms.TextBox
    Friend WithEvents chk_restorepoint As System.Windows.Forms.CheckBox
    Friend WithEvents txt_selection As System.Windows.Forms.TextBox
    Friend WithEvents Txt_uitleg As System.Windows.Forms.TextBox
    Friend WithEvents Recordnr As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_exit As System.Windows.Forms.Button
    Friend WithEvents Score As System.Windows.Forms.ColumnHeader
    Friend WithEvents Remaing As System.Windows.Forms.ColumnHeader
End Class
