<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Routes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Routes))
        Me.pic_routes = New System.Windows.Forms.PictureBox()
        CType(Me.pic_routes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic_routes
        '
        Me.pic_routes.Image = CType(resources.GetObject("pic_routes.Image"), System.Drawing.Image)
        Me.pic_routes.Location = New System.Drawing.Point(0, 0)
        Me.pic_routes.Name = "pic_routes"
        Me.pic_routes.Size = New System.Drawing.Size(480, 320)
        Me.pic_routes.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic_routes.TabIndex = 0
        Me.pic_routes.TabStop = False
        '
        'Routes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 320)
        Me.Controls.Add(Me.pic_routes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Routes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Routes of Gold and Silver"
        CType(Me.pic_routes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pic_routes As System.Windows.Forms.PictureBox
End Class
