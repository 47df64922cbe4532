''' <summary>
''' The jobs of a game: start, new game, casting, moving, the computer side, settings, game end,
''' draw and yield, stop, and cell info.
''' </summary>
<Collection("Program")>
Public Class GameTests

    <Fact>
    Public Sub Start_sets_24_pawns_on_their_base_squares_and_lights_the_lamp_from_the_setting()
        ' A Play body that exits at once only runs the program start, so the checks below see the
        ' state the start leaves.
        Play(Sub() Exit Sub)
        For i = 0 To 11
            ' StartSquares lists Gold first and Silver second. For i = 0, Gold's entry is
            ' "c_s37_g01" and Silver's entry at 12 is the mirror, "c_s01_g37".
            Assert.Equal("c_s" & (37 + i) & "_g" & (i + 1).ToString("00"), StartSquares(i))
            Assert.Equal("c_s" & (i + 1).ToString("00") & "_g" & (37 + i), StartSquares(i + 12))
        Next
        ' The lamp flag is read only after the start has run.
        Assert.True(StartLampLit)
    End Sub

    <Fact>
    Public Sub New_game_takes_names_types_and_rule_8_from_ChoosePlayers()
        Play(Sub()
                 GameStage = "Idle"
                 CurrentPlayer = Player.Gold
                 Rule8 = False
                 ' Rule8 and the stored setting both start off, so the checks below pass only if
                 ' the checked chk_option turns both on.
                 Global.Tablan.My.Settings.Rule8 = "0"
                 Board.NewGameToolStripMenuItem.PerformClick()
                 Assert.True(Board.Enabled)
                 ' The asserts tie the combo indexes to types: index 0 of cmb_gold gives
                 ' HumanOpponent and index 1 of cmb_silver gives ComputerOpponent.
                 Assert.Equal({"Ann", HumanOpponent, "Bob", ComputerOpponent},
                              {PlayerSequence(0).myAlias, PlayerSequence(0).MyTypeOfPlayer, PlayerSequence(1).myAlias, PlayerSequence(1).MyTypeOfPlayer})
                 Assert.True(Rule8)
                 Assert.Equal("1", Global.Tablan.My.Settings.Rule8)
                 Assert.Same(Art.pb_lampaan.Image, Board.lamp.Image)
                 Assert.Equal("Running", GameStage)
                 Assert.True(Board.btn_cast.Enabled)
                 ' Gold casts first, so the status line greets the alias typed for player 1.
                 Assert.Equal("Game on, Ann please cast the sticks.", Status())
             End Sub,
             Sub(dialog)
                 ' This handler fills the ChoosePlayers dialog and presses OK. The checks in the
                 ' body run only after that.
                 Dim choose = DirectCast(dialog, ChoosePlayers)
                 choose.txt_alias_player1.Text = "Ann"
                 choose.cmb_gold.SelectedIndex = 0
                 choose.txt_alias_player2.Text = "Bob"
                 choose.cmb_silver.SelectedIndex = 1
                 choose.chk_option.Checked = True
                 choose.btn_ok.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub A_cast_lists_the_moves_and_lights_the_destination_of_a_pawn()
        Play(Sub()
                 NewGame()
                 ' All 12 points are pending, so the cast button stays off while moves are
                 ' offered.
                 Cast(12)
                 Assert.Equal(12, RemainingScore)
                 Assert.False(Board.btn_cast.Enabled)
                 Assert.True(Board.move_options.Enabled)
                 ' Gold(1) plus 12 gives Gold(13).
                 Assert.Contains(PossibleMoves, Function(m) m.Source Is Gold(1) AndAlso m.Destination Is Gold(13))
                 ' A left press on the pawn frames its destination with focus_kader and opens that
                 ' square for dropping.
                 MouseDown(Gold(1), MouseButtons.Left)
                 Assert.True(Board.focus_kader.Visible)
                 Assert.Same(Gold(13), Board.focus_kader.Parent)
                 Assert.True(Gold(13).AllowDrop)
             End Sub)
    End Sub

    <Fact>
    Public Sub A_cast_of_zero_passes_the_turn()
        Play(Sub()
                 NewGame()
                 ' A score of 0 gives Gold no move, so the turn goes straight to Silver.
                 Cast(0)
                 Assert.Equal(CInt(Player.Silver), CurrentPlayer)
                 Assert.Equal("No score for Gold, Silver please cast the sticks.", Status())
             End Sub)
    End Sub

    <Fact>
    Public Sub A_move_of_the_whole_score_is_recorded_and_the_same_side_casts_again()
        Play(Sub()
                 NewGame()
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 Assert.Same(Gold(13), Pawns(0).MyCurrentLocation)
                 ' The square Tags follow the pawn: the source is cleared and the destination
                 ' holds the base square name of pawn 0.
                 Assert.Equal("", Gold(1).Tag)
                 Assert.Equal(Pawns(0).MyBaseLocation.Name, Gold(13).Tag)
                 Assert.Equal("Move 1 - 01 to 13", Board.gold_moves.Text)
                 ' The first history entry reads player 0, pawn 0, move 1, score 12, with 0 left
                 ' over.
                 Assert.Equal({0, 0, 1, 12, 0}, {MoveHistory(0).PlayerInx, MoveHistory(0).PawnInx, MoveHistory(0).MoveNumber, MoveHistory(0).Score, MoveHistory(0).RemainingScore})
                 ' After the whole 12 is spent, Gold keeps the turn and the cast button comes back
                 ' on.
                 Assert.Equal(CInt(Player.Gold), CurrentPlayer)
                 Assert.True(Board.btn_cast.Enabled)
                 Assert.Equal("Same player shoots again, Gold please cast the sticks.", Status())
             End Sub)
    End Sub

    <Fact>
    Public Sub After_half_the_score_a_second_move_spends_the_rest()
        Play(Sub()
                 NewGame()
                 Cast(8)
                 ' From a cast of 8, the move from 1 to 5 spends 4 points, which leaves 4.
                 Drag(Gold(1), Gold(5))
                 Assert.Equal(4, RemainingScore)
                 Assert.Equal("Gold make your second move.", Status())
                 ' Pawn 8 stands on Gold(9), so with 4 left its second destination is Gold(13).
                 Assert.Same(Gold(13), Pawns(8).Destination2)
                 ' Gold(2) is not among the moves offered for the remaining 4.
                 Assert.DoesNotContain(PossibleMoves, Function(m) m.Source Is Gold(2))
                 Drag(Gold(9), Gold(13))
                 Assert.Equal("Move 2 - 09 to 13", Board.gold_moves.Text)
                 ' The second move spends the remaining 4, so its history entry leaves 0.
                 Assert.Equal(0, MoveHistory(1).RemainingScore)
             End Sub)
    End Sub

    <Fact>
    Public Sub A_move_onto_an_enemy_pawn_strikes_it_into_the_WasteBin()
        Play(Sub()
                 NewGame()
                 ' Silver(25) is the same cell as Gold(13), named c_s25_g13 in the right-click
                 ' test, so Gold's move of 12 lands on this Silver pawn.
                 Place(12, Silver(25))
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 Assert.Same(Board.WasteBin, Pawns(12).MyCurrentLocation)
                 Assert.Same(Pawns(0).MyCurrentLocation, Gold(13))
                 Assert.Equal(1, MoveHistory(0).KillCount)
                 ' The strike is recorded against move index 0 and Silver pawn 12.
                 Assert.Equal({0, 12}, {KilledPawns.Last().MoveInx, KilledPawns.Last().PawnInx})
             End Sub)
    End Sub

    <Fact>
    Public Sub The_computer_side_plays_its_best_move_and_on_until_the_turn_passes()
        Play(Sub()
                 NewGame()
                 PlayerSequence(1).MyTypeOfPlayer = ComputerOpponent
                 CurrentPlayer = Player.Silver
                 ' The moves for 12 are computed ahead of the cast, so the first listed move can
                 ' serve as the expected choice of the computer.
                 GetPossibleMoves(12)
                 Dim best = PossibleMoves(0)
                 ' The cast is made while Silver is a computer player. The side then plays by
                 ' itself until the turn returns to Gold.
                 Cast(12)
                 Assert.Equal(CInt(Player.Silver), MoveHistory(0).PlayerInx)
                 Assert.Same(best.Source, MoveHistory(0).Source)
                 Assert.Same(best.Destination, MoveHistory(0).Destination)
                 Assert.Equal(CInt(Player.Gold), CurrentPlayer)
             End Sub, AnyBox)
    End Sub

    <Fact>
    Public Sub Game_settings_change_types_names_and_rule_8_and_keep_the_rule()
        Play(Sub()
                 NewGame()
                 ' The setting is reset after NewGame, so only the dialog can turn it back to "1".
                 Global.Tablan.My.Settings.Rule8 = "0"
                 ' The cast comes first, so the settings are changed in the middle of a running
                 ' game.
                 Cast(12)
                 Board.GameSettingsToolStripMenuItem.PerformClick()
                 ' Only the player 1 alias and the Silver type are edited. Silver keeps its
                 ' default alias "Silver".
                 Assert.Equal({"Ann", HumanOpponent, "Silver", ComputerOpponent},
                              {PlayerSequence(0).myAlias, PlayerSequence(0).MyTypeOfPlayer, PlayerSequence(1).myAlias, PlayerSequence(1).MyTypeOfPlayer})
                 Assert.True(Rule8)
                 Assert.Equal("1", Global.Tablan.My.Settings.Rule8)
                 Assert.Same(Art.pb_lampaan.Image, Board.lamp.Image)
             End Sub,
             Sub(dialog)
                 Dim settings = DirectCast(dialog, Settings)
                 settings.txt_alias_player1.Text = "Ann"
                 settings.cmb_silver.SelectedIndex = 1
                 settings.chk_option.Checked = True
                 settings.btn_ok.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub Landing_the_last_pieces_ends_the_game_with_the_winner_crowned()
        Play(Sub()
                 NewGame()
                 For i = 12 To 23
                     ' Every Silver pawn, 12 to 23, goes to the WasteBin, which leaves Silver with
                     ' nothing to play.
                     Place(i, Board.WasteBin)
                 Next
                 Place(0, Gold(36))
                 Cast(2)
                 ' The cast of 2 lands Gold's last pawn from 36 onto 38. The game ends with Gold
                 ' one piece ahead and crowned.
                 Drag(Gold(36), Gold(38))
                 Assert.Equal("Idle", GameStage)
                 Assert.True(Board.crown.Visible)
                 Assert.Same(Art.pb_gold.Image, Board.pctCurrPlayer.Image)
                 Assert.False(Board.btn_cast.Enabled)
                 ' Once the game is idle, the cast button is disabled and shows its disabled
                 ' picture.
                 Assert.Same(Art.pb_cast_disabled.Image, Board.btn_cast.Image)
                 Assert.Equal("Silver has no more playable pieces. Gold has landed 1 piece(s) more and wins the game.", Status())
             End Sub, Answer(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub A_draw_offer_declined_goes_on_and_accepted_ends_the_game_with_the_grey_pawn()
        Play(Sub()
                 NewGame()
                 ' The offer is declined on this first click, so Gold's picture stays and the game
                 ' goes on.
                 Click(Board.draw)
                 Assert.Same(Art.pb_gold.Image, Board.pctCurrPlayer.Image)
                 ' The offer is accepted on this second click. The game ends in a draw, with the
                 ' grey pawn and the cast, moves and stop controls all off.
                 Click(Board.draw)
                 Assert.Same(Art.pb_grey.Image, Board.pctCurrPlayer.Image)
                 Assert.Equal("Game ended in draw.", Status())
                 Assert.Equal("Idle", GameStage)
                 Assert.Equal({False, False, False}, {Board.btn_cast.Enabled, Board.move_options.Enabled, Board.StopGame.Enabled})
             End Sub, Answer(DialogResult.No), Answer(DialogResult.OK), Answer(DialogResult.Yes))
    End Sub

    <Fact>
    Public Sub Yielding_ends_the_game_with_the_other_side_crowned()
        Play(Sub()
                 NewGame()
                 ' Gold yields after one Yes, so Silver is crowned and all three game controls
                 ' turn off.
                 Click(Board.yield)
                 Assert.True(Board.crown.Visible)
                 Assert.Same(Art.pb_silver.Image, Board.pctCurrPlayer.Image)
                 Assert.Equal("Idle", GameStage)
                 Assert.Equal({False, False, False}, {Board.btn_cast.Enabled, Board.move_options.Enabled, Board.StopGame.Enabled})
                 Assert.Equal("Gold has surrendered." & vbCrLf & "Silver has won.", Status())
             End Sub, Answer(DialogResult.Yes))
    End Sub

    <Fact>
    Public Sub Stop_game_asks_and_only_yes_ends_the_game()
        Play(Sub()
                 NewGame()
                 ' The first ask is answered No, so the game keeps running and the status line
                 ' starts with "Game continues."
                 Board.StopGame.PerformClick()
                 Assert.Equal("Running", GameStage)
                 Assert.Equal("Game continues. Game on, Gold please cast the sticks.", Status())
                 ' The second ask is answered Yes. The stage becomes Idle, UserBreaksOffGame is
                 ' set and the controls switch off.
                 Board.StopGame.PerformClick()
                 Assert.Equal("Idle", GameStage)
                 Assert.True(UserBreaksOffGame)
                 Assert.False(Board.StopGame.Enabled)
                 Assert.False(Board.btn_cast.Enabled)
                 Assert.Equal("Game Idle, User has ended this Game", Status())
             End Sub, Answer(DialogResult.No), Answer(DialogResult.Yes))
    End Sub

    <Fact>
    Public Sub A_right_click_tells_what_stands_on_a_square()
        Play(Sub()
                 NewGame()
                 ' A right press on an occupied cell reports its pawn: array index 0, colour Gold.
                 MouseDown(Gold(1), MouseButtons.Right)
                 ' A right press on an empty cell reports the name of the clicked cell. Boxes
                 ' keeps both texts in the order they appeared.
                 MouseDown(Gold(13), MouseButtons.Right)
                 Assert.Contains("My Array Index :0", Boxes(0))
                 Assert.Contains("Color :Gold", Boxes(0))
                 Assert.Contains("Empty Cell:" & vbCrLf & "Location Clicked :c_s25_g13", Boxes(1))
             End Sub, Answer(DialogResult.OK), Answer(DialogResult.OK))
    End Sub

End Class
