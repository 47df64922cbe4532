''' <summary>
''' The flow of a game around casting and its end: when a pawn may move, the settings before a
''' cast, and what a finished or drawn game leaves for the next.
''' </summary>
<Collection("Program")>
Public Class GameFlowTests

    <Fact>
    Public Sub A_pawn_cannot_be_picked_up_once_the_cast_is_spent()
        Play(Sub()
                 NewGame()
                 ' Cast(12) followed by the drag from Gold(1) to Gold(13) spends all 12 points, so
                 ' nothing remains for a second pawn.
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 MouseDown(Gold(2), MouseButtons.Left)
                 ' Gold(2) plus 12 would be Gold(14). Because the cast is spent, pressing on
                 ' Gold(2) must not make that square a drop target.
                 Assert.False(Gold(14).AllowDrop)
             End Sub)
    End Sub

    <Fact>
    Public Sub Game_settings_can_be_changed_before_the_first_cast()
        Play(Sub()
                 ' As the start leaves them.
                 RemainingScore = 0
                 Board.lbl_score.Text = ""
                 NewGame()
                 ' The menu opens before any cast. The dialog handler only presses OK, and the
                 ' stage must still read Running afterwards.
                 Board.GameSettingsToolStripMenuItem.PerformClick()
                 Assert.Equal("Running", GameStage)
             End Sub, Sub(dialog) DirectCast(dialog, Settings).btn_ok.PerformClick())
    End Sub

    <Fact>
    Public Sub A_new_game_after_a_finished_one_has_Undo_and_none_of_its_strikes()
        Play(Sub()
                 NewGame()
                 ' The game ends by a strike, so KilledPawns is filled and the stage falls back to
                 ' Idle.
                 FinishWithAStrike()
                 Assert.Equal("Idle", GameStage)
                 NewGame()
                 ' The next game must not carry over the earlier strikes, yet Undo is enabled
                 ' again for it.
                 Assert.Null(KilledPawns)
                 Assert.True(Board.undo.Enabled)
             End Sub, Answer(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub A_new_game_leaves_no_moves_of_the_last_cast_on_the_moves_button()
        Play(Sub()
                 NewGame()
                 Cast(12)
                 ' A new game is started while the moves of the cast of 12 are still listed.
                 NewGame()
                 Assert.False(Board.move_options.Enabled)
                 ' The button is clicked even though it is disabled, to show that it moves
                 ' nothing. Every pawn stays on its start square and no history is made.
                 Click(Board.move_options)
                 Assert.Equal(StartSquares, Pawns.Select(Function(p) p.MyCurrentLocation.Name).ToArray())
                 Assert.Null(MoveHistory)
             End Sub)
    End Sub

    <Fact>
    Public Sub A_game_ending_level_shows_the_grey_pawn_and_no_crown()
        Play(Sub()
                 NewGame()
                 For i = 1 To 23
                     ' Pawns 0 to 11 are Gold and 12 to 23 are Silver, so this leaves one pawn per
                     ' side: Gold pawn 0 and Silver pawn 12.
                     If i <> 12 Then Place(i, Board.WasteBin)
                 Next
                 Place(12, Silver(40))
                 Place(0, Gold(36))
                 Cast(2)
                 ' A cast of 2 takes Gold from 36 to 38, the same distance the winning test uses
                 ' to land a piece. With one piece home for each side, the result is a draw: the
                 ' grey pawn shows and no crown appears.
                 Drag(Gold(36), Gold(38))
                 Assert.False(Board.crown.Visible)
                 Assert.Same(Art.pb_grey.Image, Board.pctCurrPlayer.Image)
                 Assert.Equal("Both players brought 1 Pieces home. Game ends in a draw.", Status())
             End Sub, Answer(DialogResult.OK))
    End Sub

    <Fact>
    Public Sub The_pointer_on_the_cast_button_shows_its_got_focus_image()
        Play(Sub()
                 NewGame()
                 ' Moving the pointer onto the cast button swaps the button image to its got-focus
                 ' picture.
                 MouseEnter(Board.btn_cast)
                 Assert.Same(Art.pb_cast_gotfocus.Image, Board.btn_cast.Image)
             End Sub)
    End Sub

End Class
