''' <summary>
''' Saved games: File > Save Current Game, Load Previous Game and Remove Saved Game on Tablan.db.
''' </summary>
<Collection("Program")>
Public Class SaveGameTests

    ''' <summary>
    ''' The game ID the SaveGame dialog proposes, stored by the dialog handler before it saves, so
    ''' the work can count that game's rows afterwards.
    ''' </summary>
    Private SavedID As Integer

    ''' <summary>Fills in the SaveGame dialog and saves.</summary>
    Private Function SaveAs(description As String) As Action(Of Form)
        ' The ID is read before btn_save is clicked; CInt throws on a non-numeric box, and Play
        ' rethrows a handler's exception as the test's failure.
        Return Sub(dialog)
                   Dim save = DirectCast(dialog, SaveGame)
                   SavedID = CInt(save.txt_game_id.Text)
                   save.txt_description.Text = description
                   save.btn_save.PerformClick()
               End Sub
    End Function

    ''' <summary>Restores the saved game at the top of the list, the newest.</summary>
    Private ReadOnly RestoreNewest As Action(Of Form) = Sub(dialog) DirectCast(dialog, Restoregame).btn_restore.PerformClick()

    <Fact>
    Public Sub A_saved_game_loads_back_with_its_pawns_strikes_turn_sticks_rule_and_labels()
        ' Gold casts 0 and Silver plays 1 to 13; after Silver's 0, Gold plays 1 to 13 and then 13
        ' to 25, striking pawn 12; then 12 to 16 uses half of an 8, leaving 4.
        Play(Sub()
                 NewGame()
                 Cast(0)
                 Cast(12)
                 Drag(Silver(1), Silver(13))
                 Cast(0)
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 Cast(12)
                 Drag(Gold(13), Gold(25))
                 Cast(8)
                 Drag(Gold(12), Gold(16))
                 ' NewGame turns Rule8 off, so finding it on after the load shows it came from the
                 ' save.
                 Rule8 = True
                 Board.SaveCurrentGameToolStripMenuItem.PerformClick()
                 ' A fresh game in between means every assertion below holds only if the load
                 ' restored it.
                 NewGame()
                 Board.LoadPreviousGameToolStripMenuItem.PerformClick()

                 Assert.Same(Gold(25), Pawns(0).MyCurrentLocation)
                 Assert.Same(Gold(16), Pawns(11).MyCurrentLocation)
                 Assert.Same(Art.pb_gold.Image, Gold(25).Image)
                 Assert.Same(Board.WasteBin, Pawns(12).MyCurrentLocation)
                 ' Move index 2 is Gold's 13 to 25, the third entry of the history.
                 Assert.Equal({2, 12}, {KilledPawns.Single().MoveInx, KilledPawns.Single().PawnInx})
                 Assert.Equal(CInt(Player.Gold), CurrentPlayer)
                 Assert.Equal(4, RemainingScore)
                 Assert.Equal({False, True}, {Board.btn_cast.Enabled, Board.move_options.Enabled})
                 Assert.Equal("8", Board.lbl_score.Text)
                 ' Cast(8) set all four stick tags to "0"; the load must restore them along with
                 ' the 8 on the score label.
                 Assert.Equal("0", Board.stick4.Tag)
                 Assert.Same(Gold(20), Pawns(11).Destination2)
                 Assert.True(Rule8)
                 Assert.Equal("Move 3 - 12 to 16", Board.gold_moves.Text)
                 Assert.Equal("Move 1 - 37 to 25", Board.silver_moves.Text)
                 Assert.Equal({1, 3}, {SilverMoveCount, GoldMoveCount})
             End Sub, SaveAs("Round trip"), Answer(DialogResult.Yes), RestoreNewest)
    End Sub

    <Fact>
    Public Sub Remove_saved_game_deletes_its_rows_from_all_five_tables()
        Play(Sub()
                 NewGame()
                 ' Pawn 12 stands where Gold's 12 from square 1 lands, so the save holds exactly
                 ' one struck-pawn row.
                 Place(12, Silver(25))
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 Board.SaveCurrentGameToolStripMenuItem.PerformClick()
                 Assert.Equal(1L, SavedRows("KilledPawns", SavedID))
                 Board.RemoveSavedGameToolStripMenuItem.PerformClick()
                 ' SavedRows counts by ID in SaveGames and by GME_ID in the other four tables.
                 For Each table In {"SaveGames", "Player", "Pawns", "MoveHistory", "KilledPawns"}
                     Assert.Equal(0L, SavedRows(table, SavedID))
                 Next
             End Sub,
             SaveAs("To remove"),
             Sub(dialog)
                 Dim remove = DirectCast(dialog, RemoveSaveGames)
                 ' Single throws unless exactly one row shows the saved ID, so a missing or
                 ' repeated row fails the test.
                 remove.lv.Items.Cast(Of ListViewItem)().Single(Function(row) row.Text = SavedID.ToString).Selected = True
                 remove.btn_remove.PerformClick()
                 Assert.DoesNotContain(remove.lv.Items.Cast(Of ListViewItem)(), Function(row) row.Text = SavedID.ToString)
                 remove.btn_exit.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub A_save_without_description_is_refused()
        Play(Sub()
                 NewGame()
                 Board.SaveCurrentGameToolStripMenuItem.PerformClick()
                 ' The refusal box is answered by the queued Answer(OK); btn_save's click returns
                 ' only after that, and Cancel then closes the dialog.
                 Assert.Equal("Save Game says:: Please give this save game a description first.", Boxes.Single())
                 Assert.Equal(0L, SavedRows("SaveGames", SavedID))
             End Sub,
             Sub(dialog)
                 Dim save = DirectCast(dialog, SaveGame)
                 SavedID = CInt(save.txt_game_id.Text)
                 save.btn_save.PerformClick()
                 save.btn_cancel.PerformClick()
             End Sub, Answer(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub A_failing_save_step_removes_its_SaveGames_row_again()
        Play(Sub()
                 NewGame()
                 ' A struck pawn without its square fails step 5.
                 KilledPawns = {New KilledPawnsRecord With {.PawnInx = 12}}
                 Board.SaveCurrentGameToolStripMenuItem.PerformClick()
                 ' Integer division by 24 gives 1 for any count from 24 to 47, so one set of pawn
                 ' rows must remain while the SaveGames row is gone.
                 Assert.Equal(1L, SavedRows("Pawns", SavedID) \ 24)
                 Assert.Equal(0L, SavedRows("SaveGames", SavedID))
             End Sub, SaveAs("Fails"), Answer(DialogResult.OK), Answer(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub A_game_restored_after_Stop_Game_can_be_played_on()
        Play(Sub()
                 NewGame()
                 Board.SaveCurrentGameToolStripMenuItem.PerformClick()
                 ' With the game stopped in between, only the load can put it back into play.
                 Board.StopGame.PerformClick()
                 Board.LoadPreviousGameToolStripMenuItem.PerformClick()
                 Cast(12)
                 Assert.Equal("Running", GameStage)
                 Assert.Equal("Gold please make your move.", Status())
             End Sub, SaveAs("Before stop"), Answer(DialogResult.Yes), RestoreNewest)
    End Sub

    <Fact>
    Public Sub A_cast_clicked_while_a_move_is_awaited_leaves_the_sticks_castable_in_a_restored_game()
        Play(Sub()
                 NewGame()
                 Board.SaveCurrentGameToolStripMenuItem.PerformClick()
                 Cast(12)
                 ' The cast handler is called directly rather than through the button, so a second
                 ' cast arrives while Gold's move is awaited.
                 Board.btn_cast_Click(Nothing, Nothing)
                 Board.LoadPreviousGameToolStripMenuItem.PerformClick()
                 Click(Board.btn_cast)
                 ' After the load the cast must be taken, so the status no longer asks Gold to
                 ' cast.
                 Assert.NotEqual("Game on, Gold please cast the sticks.", Status())
             End Sub, SaveAs("Cast waits"), Answer(DialogResult.Yes), RestoreNewest)
    End Sub

    <Fact>
    Public Sub A_game_without_moves_restored_after_a_finished_game_has_Undo_and_no_struck_pawns()
        Play(Sub()
                 NewGame()
                 Board.SaveCurrentGameToolStripMenuItem.PerformClick()
                 NewGame()
                 ' The finished game leaves a struck pawn in KilledPawns, which loading a game
                 ' without moves must clear.
                 FinishWithAStrike()
                 Board.LoadPreviousGameToolStripMenuItem.PerformClick()
                 Assert.Null(KilledPawns)
                 Assert.True(Board.undo.Enabled)
             End Sub, SaveAs("No moves"), Answer(DialogResult.OK), RestoreNewest)
    End Sub

End Class
