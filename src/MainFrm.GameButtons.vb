' Handles the form's game-control buttons: move suggestions, draw offers, surrender and stopping,
' plus the images those buttons show on hover. Clicking move options opens MovesFrm, and if a move
' was chosen into MoveIndex, it is replayed through DoBoardDragDrop as if it had been dragged.
' Draw and yield ask for confirmation with a Yes/No box, report the outcome through Info and then
' call EndOfGame. The hover handlers change images only while Waiting4Selection is set or
' GameStage is "Running"; otherwise the leave handlers restore the inactive look.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    Private Sub move_options_Click(sender As Object, e As EventArgs) Handles move_options.Click
        ' The handler does nothing while the button is disabled.
        If Not move_options.Enabled Then Exit Sub

        If PossibleMoves IsNot Nothing Then
            MovesFrm.ShowDialog()
        Else
            MsgBox("No Available Moves")
        End If

        ' MoveIndex is read after the dialog closes, and -1 means no move was picked. The
        ' destination is passed as the drop target, with source and destination as the ends of the
        ' move.
        If MoveIndex <> -1 Then
            Dim src = PossibleMoves(MoveIndex).Source
            Dim dst = PossibleMoves(MoveIndex).Destination
            DoBoardDragDrop(dst, Nothing, src, dst)
        End If
    End Sub

    Private Sub move_options_MouseEnter(sender As Object, e As EventArgs) Handles move_options.MouseEnter
        If Waiting4Selection Then move_options.Image = Graphics.pb_moves_gotfocus.Image
    End Sub

    Private Sub move_options_MouseLeave(sender As Object, e As EventArgs) Handles move_options.MouseLeave
        If Waiting4Selection Then
            move_options.Image = Graphics.pb_moves_enabled.Image
        Else
            move_options.Image = Graphics.pb_moves_disabled.Image
        End If
    End Sub

    Private Sub draw_Click(sender As Object, e As EventArgs) Handles draw.Click
        If GameStage <> "Idle" Then
            Dim btn As Integer
            Dim message As String
            message = PlayerSequence(CurrentPlayer).myAlias & " offers a Draw."
            ' The opponent is found by swapping Gold and Silver. Any other CurrentPlayer value
            ' leaves btn at 0.
            Select Case CurrentPlayer
                Case Player.Gold
                    btn = Player.Silver
                Case Player.Silver
                    btn = Player.Gold
            End Select
            message &= vbCrLf & PlayerSequence(btn).myAlias & ", do you accept a draw?"

            Dim decision = MsgBox(message, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "The game asks:")
            ' Either Yes or Ok counts as acceptance, and any other answer lets the game continue.
            If decision = MsgBoxResult.Ok OrElse decision = MsgBoxResult.Yes Then
                ' The grey image shows that the game has no winner.
                pctCurrPlayer.Image = Graphics.pb_grey.Image
                Info("Game ended in draw.")
                EndOfGame()
            Else
                MsgBox("Draw has been denied, the Game continues.")
            End If
        End If
    End Sub

    Private Sub draw_MouseEnter(sender As Object, e As EventArgs) Handles draw.MouseEnter
        If GameStage = "Running" Then draw.Image = Graphics.pb_draw_gotfocus.Image
    End Sub

    Private Sub draw_MouseLeave(sender As Object, e As EventArgs) Handles draw.MouseLeave
        If GameStage = "Running" Then
            draw.Image = Graphics.pb_draw_active.Image
        Else
            draw.Image = Graphics.pb_draw_inactive.Image
        End If
    End Sub

    Private Sub yield_Click(sender As Object, e As EventArgs) Handles yield.Click
        If GameStage <> "Idle" Then
            Dim decision = MsgBox(PlayerSequence(CurrentPlayer).myAlias & ", do you surrender this game?",
                                       MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "The game asks:")

            If decision = MsgBoxResult.Ok OrElse decision = MsgBoxResult.Yes Then
                Dim message As String
                ' The winner follows from the current player's myColor string. For example, if
                ' Gold yields, the message names Silver's alias, the silver image is shown and the
                ' crown is raised.
                If PlayerSequence(CurrentPlayer).myColor = "Gold" Then
                    message = PlayerSequence(Player.Silver).myAlias & " has won."
                    pctCurrPlayer.Image = Graphics.pb_silver.Image
                    crown.BringToFront()
                    crown.Visible = True
                Else
                    message = PlayerSequence(Player.Gold).myAlias & " has won."
                    pctCurrPlayer.Image = Graphics.pb_gold.Image
                    crown.BringToFront()
                    crown.Visible = True
                End If
                ' The surrender line comes first, followed by the winner line.
                Info(PlayerSequence(CurrentPlayer).myAlias & " has surrendered." & vbCrLf & message)
                EndOfGame()
            Else
                MsgBox("Yield has been cancelled, the Game continues.")
            End If
        End If
    End Sub

    Private Sub yield_MouseEnter(sender As Object, e As EventArgs) Handles yield.MouseEnter
        If GameStage = "Running" Then
            [yield].Image = Graphics.pb_yield_gotfocus.Image
        End If
    End Sub
    Private Sub yield_MouseLeave(sender As Object, e As EventArgs) Handles yield.MouseLeave
        If GameStage = "Running" Then
            [yield].Image = Graphics.pb_yield_active.Image
        Else
            [yield].Image = Graphics.pb_yield_inactive.Image
        End If
    End Sub

    ''' <summary>
    ''' Ends a game given up or agreed drawn, as the other game endings do.
    ''' </summary>
    Private Sub EndOfGame()
        ' Once the stage is "Idle", draw and yield clicks do nothing and their leave handlers show
        ' inactive images.
        GameStage = "Idle"
        btn_cast.Enabled = False
        btn_cast.Image = Graphics.pb_cast_disabled.Image
        move_options.Enabled = False
        move_options.Image = Graphics.pb_moves_disabled.Image
        StopGame.Enabled = False
    End Sub

    Private Sub StopGame_Click(sender As Object, e As EventArgs) Handles StopGame.Click
        ' Stopping is handed off entirely to StopCurrentGame.
        StopCurrentGame()
    End Sub

End Class
