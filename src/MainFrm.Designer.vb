<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFrm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveCurrentGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadPreviousGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveSavedGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameRulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutProfessorFinkelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfessorFinkelsTablanGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutTablanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbl_score As System.Windows.Forms.Label
    Friend WithEvents crown As System.Windows.Forms.PictureBox
    Friend WithEvents pctCurrPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents stick4 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_cast As System.Windows.Forms.PictureBox
    Friend WithEvents stick1 As System.Windows.Forms.PictureBox
    Friend WithEvents stick2 As System.Windows.Forms.PictureBox
    Friend WithEvents stick3 As System.Windows.Forms.PictureBox
    Friend WithEvents WasteBin As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_status As System.Windows.Forms.StatusStrip
    Friend WithEvents status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents c_s37_g01 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s45_g09 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s44_g08 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s43_g07 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s42_g06 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s41_g05 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s40_g04 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s39_g03 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s38_g02 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s48_g12 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s47_g11 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s46_g10 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s03_g39 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s02_g38 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s01_g37 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s11_g47 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s10_g46 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s09_g45 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s08_g44 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s07_g43 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s06_g42 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s05_g41 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s04_g40 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s12_g48 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s27_g15 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s26_g14 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s25_g13 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s35_g23 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s34_g22 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s33_g21 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s32_g20 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s31_g19 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s30_g18 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s29_g17 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s28_g16 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s36_g24 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s22_g34 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s23_g35 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s24_g36 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s14_g26 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s15_g27 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s16_g28 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s17_g29 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s18_g30 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s19_g31 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s20_g32 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s21_g33 As System.Windows.Forms.PictureBox
    Friend WithEvents c_s13_g25 As System.Windows.Forms.PictureBox
    Friend WithEvents focus_kader As System.Windows.Forms.PictureBox
    Friend WithEvents pb_temp As System.Windows.Forms.PictureBox
    Friend WithEvents ShowRoutesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents move_options As System.Windows.Forms.PictureBox
    Friend WithEvents silver_moves As System.Windows.Forms.TextBox
    Friend WithEvents gold_moves As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents undo As System.Windows.Forms.PictureBox
    Friend WithEvents focus_kader2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lamp As System.Windows.Forms.PictureBox
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents new_game As System.Windows.Forms.PictureBox
    Friend WithEvents focus_rood As System.Windows.Forms.PictureBox
    Friend WithEvents yield As System.Windows.Forms.PictureBox
    Friend WithEvents pb_yield As System.Windows.Forms.PictureBox
    Friend WithEvents draw As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
