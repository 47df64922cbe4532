''' <summary>
''' The moves button: MovesFrm lists PossibleMoves and the picked one is played.
''' </summary>
<Collection("Program")>
Public Class MovesTests

    <Fact>
    Public Sub A_move_picked_from_the_list_is_played_as_a_drag_plays_it()
        ' Cast(8) lays four backs and the drag from 1 to 5 uses 4, so the list offers moves of the
        ' remaining 4; the pick from 9 lands on 13 and leaves 0.
        Play(Sub()
                 NewGame()
                 Cast(8)
                 Drag(Gold(1), Gold(5))
                 Click(Board.move_options)
                 Assert.Same(Gold(13), Pawns(8).MyCurrentLocation)
                 Assert.Same(Gold(13), MoveHistory(1).Destination)
                 Assert.Equal(0, MoveHistory(1).RemainingScore)
                 Assert.Equal("Move 2 - 09 to 13", Board.gold_moves.Text)
             End Sub,
             Sub(dialog)
                 Dim moves = DirectCast(dialog, MovesFrm)
                 ' The list entries follow PossibleMoves in order, so the index found here also
                 ' selects the matching entry.
                 Dim pick = Array.FindIndex(PossibleMoves, Function(m) m.Source Is Gold(9))
                 Assert.Equal(PossibleMoves(pick).SourceDescription & " to " & PossibleMoves(pick).DestinationDescription, moves.lst_moves.Items(pick))
                 moves.lst_moves.SelectedIndex = pick
                 moves.btn_ok.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub Cancel_in_the_move_list_plays_nothing()
        Play(Sub()
                 NewGame()
                 Cast(12)
                 Click(Board.move_options)
                 Assert.Null(MoveHistory)
                 ' Cast(12) lays no backs; Cancel plays nothing, so no history is started and all
                 ' 12 remain.
                 Assert.Equal(12, RemainingScore)
             End Sub, Sub(dialog) DirectCast(dialog, MovesFrm).btn_cancel.PerformClick())
    End Sub

End Class
