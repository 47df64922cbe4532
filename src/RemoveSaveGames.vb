''' <summary>
''' Lists the saved games as the restore dialog does and removes the selected one from all five
''' tables.
''' </summary>
Public Class RemoveSaveGames

    Private Sub RemoveSaveGames_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToonSaveGames()
    End Sub

    Private Sub ToonSaveGames()
        ' SQL.Vul_lv fills the list again on every call, so a removed game drops out of the list.
        ' The status text then depends on whether any rows are left.
        SQL.Vul_lv(lv)
        If lv.Items.Count = 0 Then
            Meld("There are no Saved Games in the database.")
        Else
            Meld("Select Row to remove the Saved game")
        End If
    End Sub

    Private Sub Meld(ByVal txt As String)
        lbl_status.Items("status").Text = txt
        ' DoEvents lets the status strip repaint at once instead of after the handler returns.
        Application.DoEvents()
    End Sub

    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        If lv.SelectedItems.Count = 0 Then Exit Sub
        ' The first column of the selected row holds the game ID. CInt throws if that text is not
        ' numeric.
        Dim GameID As Integer = CInt(lv.SelectedItems.Item(0).Text)

        ' SaveGames is keyed by ID, while the four other tables carry the same number in GME_ID.
        ' The same parameter value is used for all five deletes.
        RemoveSaveGame("delete from SaveGames where ID = @ID", GameID)
        For Each Tabel As String In {"Player", "Pawns", "MoveHistory", "KilledPawns"}
            RemoveSaveGame("delete from " & Tabel & " where GME_ID = @ID", GameID)
        Next
        ToonSaveGames()
        ' This runs after ToonSaveGames, so the removal message replaces the status line that
        ' refill just set.
        Meld("Saved Game " & GameID & " removed.")
    End Sub

    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        If Connect.State = ConnectionState.Open Then Connect.Close()
        Me.Close()
    End Sub

End Class
