Public Class ChoosePlayers
    ''' <summary>
    ''' Stays True while VulWaardenIn fills the controls, so chk_option_CheckedChanged ignores the
    ''' change raised by setting Checked from Rule8.
    ''' </summary>
    Private FormIsStarting As Boolean = True

    Private Sub ChoosePlayers_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        VulWaardenIn()
        ' Cleared only after the controls are filled, so from here on each toggle by the user
        ' updates Rule8, the setting and the lamp.
        FormIsStarting = False

    End Sub

    Private Sub VulWaardenIn()
        Dim myString As String = "Squares on the enemy home row must be occupied in order," &
                                 Chr(10) & "starting with the furthest square"
        chk_option.Text = myString
        chk_option.Checked = Rule8

        'spelers type
        If PlayerSequence(Player.Gold).MyTypeOfPlayer = HumanOpponent Then
            ' Index 0 is used for HumanOpponent and index 1 for every other player type.
            cmb_gold.SelectedIndex = 0
        Else
            cmb_gold.SelectedIndex = 1
        End If
        If PlayerSequence(Player.Silver).MyTypeOfPlayer = HumanOpponent Then
            cmb_silver.SelectedIndex = 0
        Else
            cmb_silver.SelectedIndex = 1
        End If

        'spelers names
        txt_alias_player1.Text = PlayerSequence(Player.Gold).myAlias
        txt_alias_player2.Text = PlayerSequence(Player.Silver).myAlias

    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        ' Leaves PlayerSequence unchanged; only btn_ok copies the aliases and types back.
        CancelWasPressed = True
        Me.Close()
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        'spelers names
        PlayerSequence(Player.Gold).myAlias = txt_alias_player1.Text
        ' Stores the combo box text, not its index, as the player type.
        PlayerSequence(Player.Gold).MyTypeOfPlayer = cmb_gold.Text
        PlayerSequence(Player.Silver).myAlias = txt_alias_player2.Text
        PlayerSequence(Player.Silver).MyTypeOfPlayer = cmb_silver.Text


        Me.Close()

    End Sub

    Private Sub chk_option_CheckedChanged(sender As Object, e As EventArgs) Handles chk_option.CheckedChanged
        If FormIsStarting = False Then
            If chk_option.Checked = True Then
                Rule8 = True
                ' The setting is kept as the string "1" or "0".
                My.Settings.Rule8 = "1"
                MainFrm.lamp.Image = Graphics.pb_lampaan.Image
            Else
                Rule8 = False
                My.Settings.Rule8 = "0"
                MainFrm.lamp.Image = Graphics.pb_lampuit.Image
            End If
            ' Saved at once, so a toggled rule stays in effect even if Cancel is pressed
            ' afterwards.
            My.Settings.Save()

        End If
    End Sub

End Class
