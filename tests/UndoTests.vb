''' <summary>
''' The Undo button: the Rollback dialog takes back the moves from a chosen one on.
''' </summary>
<Collection("Program")>
Public Class UndoTests

    ''' <summary>Undoes the moves from the one with this record number on, and closes the dialog.</summary>
    Private Function UndoFrom(recNum As Integer, Optional restorePoint As Boolean = False) As Action(Of Form)
        ' Selects only the row whose text equals the record number, so the moves from that one on
        ' are taken back; 0 is the first move.
        Return Sub(dialog)
                   Dim rollback = DirectCast(dialog, Rollback)
                   For Each row As ListViewItem In rollback.lv.Items
                       row.Selected = row.Text = recNum.ToString
                   Next
                   rollback.chk_restorepoint.Checked = restorePoint
                   rollback.btn_undo.PerformClick()
                   rollback.btn_exit.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub Undoing_the_only_move_saves_a_restore_point_and_gives_the_cast_back_to_be_played_again()
        Play(Sub()
                 NewGame()
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 Click(Board.undo)
                 ' The restore point's game ID is read from the SaveGame form that My.Forms keeps,
                 ' and its one MoveHistory row is the undone move.
                 Assert.Equal(1L, SavedRows("MoveHistory", CInt(Global.Tablan.My.Forms.SaveGame.txt_game_id.Text)))
                 Assert.Same(Gold(1), Pawns(0).MyCurrentLocation)
                 Assert.Null(MoveHistory)
                 Assert.Equal({0, 12}, {GoldMoveCount, RemainingScore})
                 Assert.False(Board.btn_cast.Enabled)
                 ' Pressing on Gold(1) must open Gold(13), that is 1 plus the 12 given back, as a
                 ' drop target.
                 MouseDown(Gold(1), MouseButtons.Left)
                 Assert.True(Gold(13).AllowDrop)
             End Sub, UndoFrom(0, True))
    End Sub

    <Fact>
    Public Sub Undoing_each_half_of_a_split_cast_gives_back_what_was_left_before_it()
        Play(Sub()
                 NewGame()
                 Cast(8)
                 Drag(Gold(1), Gold(5))
                 Drag(Gold(9), Gold(13))
                 Click(Board.undo)
                 Assert.Equal(4, RemainingScore)
                 ' With 8 left, the pawn on 12 could reach 20; since no move reaches it, only the
                 ' 4 of the undone half came back.
                 Assert.DoesNotContain(PossibleMoves, Function(m) m.Destination Is Gold(20))
                 Click(Board.undo)
                 Assert.Equal(8, RemainingScore)
                 ' After the second undo the full 8 is back, so the pawn left on 5 can reach 13.
                 Assert.Contains(PossibleMoves, Function(m) m.Source Is Gold(5) AndAlso m.Destination Is Gold(13))
             End Sub, UndoFrom(1), UndoFrom(0))
    End Sub

    <Fact>
    Public Sub Undoing_a_strike_brings_the_silver_pawn_back_and_it_can_be_struck_again()
        Play(Sub()
                 NewGame()
                 ' The silver pawns stand where Gold's 12s from squares 1 and 2 land, so both
                 ' drags strike.
                 Place(12, Silver(25))
                 Place(13, Silver(26))
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 Cast(12)
                 Drag(Gold(2), Gold(14))
                 Click(Board.undo)
                 Assert.Same(Gold(14), Pawns(13).MyCurrentLocation)
                 Assert.Same(Art.pb_silver.Image, Gold(14).Image)
                 Assert.Equal("Move 1 - 01 to 13", Board.gold_moves.Text)
                 Drag(Gold(2), Gold(14))
                 ' Replaying the strike records pawn 13 again, after pawn 12.
                 Assert.Equal({12, 13}, KilledPawns.Select(Function(k) k.PawnInx))
             End Sub, UndoFrom(1))
    End Sub

    <Fact>
    Public Sub Undo_rebuilds_both_move_labels_from_the_moves_left()
        Play(Sub()
                 NewGame()
                 Cast(12)
                 Drag(Gold(1), Gold(13))
                 Cast(0)
                 ' Cast(0) passes the turn to Silver, who then plays two moves on 12s.
                 Cast(12)
                 Drag(Silver(2), Silver(14))
                 Cast(12)
                 Drag(Silver(3), Silver(15))
                 Click(Board.undo)
                 ' Undoing from record 1 takes back both Silver moves, which leaves Gold's one
                 ' move and the turn with Silver.
                 Assert.Equal({"Move 1 - 01 to 13", ""}, {Board.gold_moves.Text, Board.silver_moves.Text})
                 Assert.Equal(CInt(Player.Silver), CurrentPlayer)
             End Sub, UndoFrom(1))
    End Sub

End Class
