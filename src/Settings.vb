''' <summary>
''' A settings dialog that copies the shared game state in Init into its controls when it loads, and
''' writes the values back to Init only when OK is pressed. Rule8 is also saved through My.Settings
''' as "1" or "0". While the dialog is open, the lamp image on MainFrm previews the checkbox. Cancel
''' only puts the lamp back to match Init.Rule8.
''' </summary>
Public Class Settings

    Private Sub Settings_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles MyBase.Load
        VulWaardenIn()
    End Sub

    Private Sub VulWaardenIn()
        Dim omschr As String
        omschr = "Squares on the enemy home row must be occupied in " & _
                 "order," & Chr(10) & "starting with the furthest square"
        chk_option.Text = omschr
        chk_option.Checked = Init.Rule8

        ' Combo index 0 stands for a human player, and every other player type is shown as index 1
        ' (computer).
        If Init.PlayerSequence(Init.Player.Gold).MyTypeOfPlayer = Init.HumanOpponent Then
            cmb_gold.SelectedIndex = 0
        Else
            cmb_gold.SelectedIndex = 1
        End If

        If Init.PlayerSequence(Init.Player.Silver).MyTypeOfPlayer = Init.HumanOpponent Then
            cmb_silver.SelectedIndex = 0
        Else
            cmb_silver.SelectedIndex = 1
        End If

        txt_alias_player1.Text = Init.PlayerSequence(Init.Player.Gold).myAlias
        txt_alias_player2.Text = Init.PlayerSequence(Init.Player.Silver).myAlias
    End Sub


    Private Sub btn_cancel_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' The checkbox handler may have changed the lamp during editing, so it is reset from the
        ' unchanged Init.Rule8.
        If Init.Rule8 Then
            MainFrm.lamp.Image = Graphics.pb_lampaan.Image
        Else
            MainFrm.lamp.Image = Graphics.pb_lampuit.Image
        End If
        Me.Close()
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles btn_ok.Click
        Dim ind As Integer
        Init.Rule8 = chk_option.Checked

        If Init.Rule8 Then
            My.Settings.Rule8 = "1"
            MainFrm.lamp.Image = Graphics.pb_lampaan.Image
        Else
            My.Settings.Rule8 = "0"
            MainFrm.lamp.Image = Graphics.pb_lampuit.Image
        End If
        My.Settings.Save()

        ' An index other than 0 or 1, such as -1 when nothing is selected, leaves the player type
        ' as it was.
        ind = cmb_gold.SelectedIndex
        Select Case ind
            Case 0
                Init.PlayerSequence(Init.Player.Gold).MyTypeOfPlayer = Init.HumanOpponent
            Case 1
                Init.PlayerSequence(Init.Player.Gold).MyTypeOfPlayer = Init.ComputerOpponent
        End Select

        Select Case cmb_silver.SelectedIndex
            Case 0
                Init.PlayerSequence(Init.Player.Silver).MyTypeOfPlayer = Init.HumanOpponent
            Case 1
                Init.PlayerSequence(Init.Player.Silver).MyTypeOfPlayer = Init.ComputerOpponent
        End Select

        Init.PlayerSequence(Init.Player.Gold).myAlias = txt_alias_player1.Text
        Init.PlayerSequence(Init.Player.Silver).myAlias = txt_alias_player2.Text

        ' The moves are recomputed only while the game is running and RemainingScore is not -1.
        ' CInt throws if the score label does not hold a number.
        If Init.GameStage = "Running" And Init.RemainingScore <> -1 Then
            Dim score As Integer = CInt(MainFrm.lbl_score.Text)
            ' If the score label equals the whole remaining score, the moves are regenerated for
            ' it. Otherwise GetHalfScorePossibilities is called instead.
            If score = Init.RemainingScore Then
                MainMod.GetPossibleMoves(score)
            Else
                MainMod.GetHalfScorePossibilities()
            End If
        End If
        Me.Close()
    End Sub

    Private Sub chk_option_CheckedChanged(ByVal sender As System.Object, _
                                          ByVal e As System.EventArgs) Handles chk_option.CheckedChanged
        ' This only changes the lamp preview. Init.Rule8 and My.Settings are written by OK.
        If chk_option.Checked Then
            MainFrm.lamp.Image = Graphics.pb_lampaan.Image
        Else
            MainFrm.lamp.Image = Graphics.pb_lampuit.Image
        End If
    End Sub

End Class
