''' <summary>
''' Saves the running game under a new ID from GME_SEQ1. txt_game_id holds the ID of the save being
''' made, which doRollBack removes again when a step fails.
''' </summary>
Public Class SaveGame

    Private Sub SaveGame_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CancelWasPressed = False
        txt_game_id.Text = GME_SEQ1_NEXTVAL().ToString
        txt_description.Text = ""
        txt_description.Select()
        Meld("Give this save game a description, then click Save.")
    End Sub

    Private Sub Meld(ByVal txt As String)
        lbl_status.Items("status").Text = txt
        Application.DoEvents()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        CancelWasPressed = True
        Me.Close()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Dim ErrorMessage As String = ""

        If Len(txt_description.Text) = 0 Then
            MsgBox("Please give this save game a description first.", MsgBoxStyle.Exclamation, "Save Game says:")
            txt_description.Select()
            Exit Sub
        End If

        Me.Cursor = Cursors.AppStarting
        Dim SaveOK As Boolean = WriteGame(txt_description.Text, AddressOf Meld, ErrorMessage)
        Me.Cursor = Cursors.Default
        If SaveOK = False Then
            MsgBox("Failed to save the game: " + vbNewLine + ErrorMessage, MsgBoxStyle.Exclamation, "Save Game says:")
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the current game under the ID in txt_game_id: meta data, players and pawns, then the
    ''' move history and the struck pawns where they exist. A failure in step 1 returns at once.
    ''' Failures in later steps do not stop the remaining steps, and then doRollBack removes the
    ''' SaveGames row again. ErrorMsg keeps only the last failure.
    ''' </summary>
    Friend Function WriteGame(ByVal Description As String, ByVal Meld As Action(Of String), ByRef ErrorMsg As String) As Boolean
        ' One ID is shared by every step, so all rows of this save carry the same ID.
        Dim GME_ID As Integer = CInt(txt_game_id.Text)
        Dim ErrorReport As Boolean = False

        Meld("Step1: Save Meta Game Data")

        ' Under Mono a modal dialog disables its owner, and then every button of the board reads
        ' as disabled; the board is enabled while its button states are written.
        Dim BoardEnabled As Boolean = MainFrm.Enabled
        MainFrm.Enabled = True
        Dim MetaDataSaved As Boolean = WriteToSaveGames(GME_ID, Description)
        MainFrm.Enabled = BoardEnabled
        If MetaDataSaved = True Then
            Meld("Step 1 complete")
        Else
            ErrorMsg = "Could not save Meta Game Data"
            Meld("Cannot continue save without correctly Stored Meta Game data.")
            Return False
        End If

        Meld("Step2: Saving Player Information")
        If WritePlayer(GME_ID) = True Then
            Meld("Step 2 complete")
        Else
            ErrorReport = True
            ErrorMsg = "Could not save Player Information"
        End If

        Meld("Step3: Saving Pawn Information")

        If WritePawns(GME_ID) = True Then
            Meld("Step 3 complete")
        Else
            ErrorReport = True
            ErrorMsg = "Could not save Pawn Information"
        End If

        ' Steps 4 and 5 are skipped when their lists are Nothing, and that does not count as a
        ' failure.
        If MoveHistory IsNot Nothing Then

            Meld("Step 4: Saving Moves History")
            If WriteMovesHistory(GME_ID) = True Then
                Meld("Step 4 complete")
            Else
                ErrorReport = True
                ErrorMsg = "Could not save Moves History"
            End If
        End If

        If KilledPawns IsNot Nothing Then

            Meld("Step 5: Saving Removed Pawns Information")
            If WriteKilledPawns(GME_ID) = True Then
                Meld("Step 5 complete")
            Else
                ErrorReport = True
                ErrorMsg = "Could not save Removed Pawns Information"
            End If
        End If

        If ErrorReport = True Then
            doRollBack()
            Meld("")
            Return False
        End If
        Meld("Game succesfully saved with ID " & GME_ID.ToString & ".")
        Return True
    End Function

End Class
