<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Finkel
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
        Me.lbl_finkel = New System.Windows.Forms.Label()
        Me.btn_ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_finkel
        '
        Me.lbl_finkel.Location = New System.Drawing.Point(12, 12)
        Me.lbl_finkel.Name = "lbl_finkel"
        Me.lbl_finkel.Size = New System.Drawing.Size(396, 104)
        Me.lbl_finkel.TabIndex = 0
        Me.lbl_finkel.Text = "Irving Finkel is a British philologist and Assyriologist. He is a curator in the " &
            "Department of the Middle East at the British Museum, where he is in charge of the " &
            "cuneiform tablets." & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) &
            "He is a scholar of the board games of the ancient world. From a Babylonian tablet he " &
            "worked out the rules of the Royal Game of Ur."
        '
        'btn_ok
        '
        Me.btn_ok.Location = New System.Drawing.Point(320, 124)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(88, 27)
        Me.btn_ok.TabIndex = 1
        Me.btn_ok.Text = "&OK"
        Me.btn_ok.UseVisualStyleBackColor = True
        '
        'Finkel
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 163)
        Me.Controls.Add(Me.lbl_finkel)
        Me.Controls.Add(Me.btn_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Finkel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Professor Irving Finkel"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbl_finkel As System.Windows.Forms.Label
    Friend WithEvents btn_ok As System.Windows.Forms.Button
End Class
