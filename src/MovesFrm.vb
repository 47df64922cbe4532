''' <summary>
''' Lists PossibleMoves in their order. MoveIndex gives the picked row to move_options_Click, or -1
''' when no move was picked.
''' </summary>
Public Class MovesFrm

    Private Sub MovesFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Cleared on every opening, so an earlier pick is never played again.
        MoveIndex = -1
        lst_moves.Items.Clear()
        For Each Move As PossibleMovesRecord In PossibleMoves
            lst_moves.Items.Add(Move.SourceDescription & " to " & Move.DestinationDescription)
        Next
        lst_moves.SelectedIndex = 0
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click, lst_moves.DoubleClick
        MoveIndex = lst_moves.SelectedIndex
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        MoveIndex = -1
        Me.Close()
    End Sub

End Class
