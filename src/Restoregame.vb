' Lists saved games from the database and rebuilds the main board from the one the user picks. On
' load, SQL.Vul_lv fills the list view; clicking a single row copies its ID, date and description
' into the text boxes and enables the restore button. Restoring runs a fixed order of steps: clear
' the board, load the SaveGames row into SaveGameArray(0) and apply its flags, then load players,
' pawns, move history and, only when history exists, removed pawns, each keyed by the selected
' game ID. Any failed load shows a message and returns with the form still open. The form works
' through module-level state such as GameStage, CurrentPlayer, RemainingScore and the shared
' Connect connection.
Option Explicit On

Public Class Restoregame
    ''' <summary>
    ''' The status text is chosen after the fill, so it reflects how many rows SQL.Vul_lv actually
    ''' put into lv.
    ''' </summary>
    Private Sub Restoregame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.AppStarting
        InitControls()
        SQL.Vul_lv()
        If lv.Items.Count = 0 Then
            Meld("There are no Saved Games in the database.")
        Else
            Meld("Select Row to restore the Saved game")
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        ' The shared connection is closed only if it is open. CancelWasPressed is set to True so
        ' callers can tell cancel from exit, since InitControls leaves it False.
        If Connect.State = ConnectionState.Open Then Connect.Close()
        txt_game_id.Text = ""
        txt_date.Text = ""
        txt_description.Text = ""
        CancelWasPressed = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Restore stays disabled until lv_MouseClick sees exactly one selected row.
    ''' </summary>
    Private Sub InitControls()
        btn_cancel.Enabled = True
        btn_exit.Enabled = True
        btn_restore.Enabled = False
        CancelWasPressed = False
    End Sub

    ''' <summary>
    ''' DoEvents lets the label repaint between restore steps, which all run on the UI thread.
    ''' </summary>
    Private Sub Meld(ByVal txt As String)
        lbl_status.Items("status").Text = txt
        Application.DoEvents()
    End Sub

    Private Sub btn_exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_exit.Click
        If Connect.State = ConnectionState.Open Then Connect.Close()
        txt_game_id.Text = ""
        txt_date.Text = ""
        txt_description.Text = ""
        Close()
    End Sub

    ''' <summary>
    ''' Restore can only be clicked after a row is selected, so txt_game_id holds that row's ID
    ''' text, which CInt turns into the key for every query below.
    ''' </summary>
    Private Sub btn_restore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_restore.Click
        Cursor = Cursors.AppStarting
        Dim result As Boolean = False
        Dim sqlstmt As String = ""
        Dim FrontCount As Integer = 0
        Dim BackCount As Integer = 0
        Dim hlpscore As Integer = 0

        Meld("Step 1: Resetting Game Board")
        ' GameStage stays "SetUp" while the board is rebuilt and only becomes "Running" once every
        ' step has succeeded.
        GameStage = "SetUp"
        MainFrm.crown.Visible = False
        ' Only pictures whose names start with "c_" are cleared, so their image and Tag are wiped
        ' before pawns are drawn again.
        For Each pct As PictureBox In MainFrm.Controls.OfType(Of PictureBox)
            If Microsoft.VisualBasic.Left(pct.Name, 2) = "c_" Then
                pct.Image = Nothing
                pct.Tag = ""
            End If
        Next
        Meld("Step 1: Complete")
        Meld("Step 2: Restoring Meta Game data")
        sqlstmt = "select * from SaveGames where ID =" & CInt(txt_game_id.Text)
        ' The result variable is passed to Get_SaveGames and then tested, while the returned
        ' record goes into slot 0 of SaveGameArray.
        SaveGameArray(0) = Get_SaveGames(sqlstmt, result)
        ' Returning here leaves the board already cleared and GameStage at "SetUp".
        If result = False Then
            Cursor = Cursors.Default
            MsgBox("Could not retrieve Meta Game Data, restore not possible")
            Return
        End If
        Meld("Step 2: Complete")
        GameStage = SaveGameArray(0).GAMESTAGE
        CurrentPlayer = SaveGameArray(0).CURRENT_PLAYER
        MainFrm.lbl_status.Items("status").Text = SaveGameArray(0).TXT_INFO
        RemainingScore = SaveGameArray(0).RemainingScore
        ' Each saved flag sets both the control's Enabled state and the matching enabled or
        ' disabled picture.
        If SaveGameArray(0).btn_moves_enabled = True Then
            MainFrm.move_options.Enabled = True
            MainFrm.move_options.Image = My.Forms.Graphics.pb_moves_enabled.Image
        Else
            MainFrm.move_options.Enabled = False
            MainFrm.move_options.Image = My.Forms.Graphics.pb_moves_disabled.Image
        End If
        If SaveGameArray(0).BTN_CAST_ENABLED = True Then
            MainFrm.btn_cast.Enabled = True
            MainFrm.btn_cast.Image = My.Forms.Graphics.pb_cast_enabled.Image
            ' Waiting4Selection is always the opposite of the saved cast-button flag.
            Waiting4Selection = False
        Else
            MainFrm.btn_cast.Enabled = False
            MainFrm.btn_cast.Image = My.Forms.Graphics.pb_cast_disabled.Image
            Waiting4Selection = True
        End If
        ' The lamp picture mirrors Rule8, so the board shows whether the rule is on.
        Rule8 = SaveGameArray(0).ApplyRule8
        If Rule8 = True Then
            MainFrm.lamp.Image = My.Forms.Graphics.pb_lampaan.Image
        Else
            MainFrm.lamp.Image = My.Forms.Graphics.pb_lampuit.Image
        End If
        'is a stick up or is it down              
        If SaveGameArray(0).Stick1 = 0 Then
            ' BackCount counts the sticks saved as 0 (back shown) and FrontCount counts the rest
            ' (front shown). Each stick's Tag keeps the same 0/1 value.
            BackCount = BackCount + 1
            MainFrm.stick1.Image = My.Forms.Graphics.stick_back.Image
            MainFrm.stick1.Tag = "0"
        Else
            FrontCount = FrontCount + 1
            MainFrm.stick1.Image = My.Forms.Graphics.stick_front.Image
            MainFrm.stick1.Tag = "1"
        End If
        If SaveGameArray(0).Stick2 = 0 Then
            BackCount = BackCount + 1
            MainFrm.stick2.Image = My.Forms.Graphics.stick_back.Image
            MainFrm.stick2.Tag = "0"
        Else
            FrontCount = FrontCount + 1
            MainFrm.stick2.Image = My.Forms.Graphics.stick_front.Image
            MainFrm.stick2.Tag = "1"
        End If
        If SaveGameArray(0).Stick3 = 0 Then
            BackCount = BackCount + 1
            MainFrm.stick3.Image = My.Forms.Graphics.stick_back.Image
            MainFrm.stick3.Tag = "0"
        Else
            FrontCount = FrontCount + 1
            MainFrm.stick3.Image = My.Forms.Graphics.stick_front.Image
            MainFrm.stick3.Tag = "1"
        End If
        If SaveGameArray(0).Stick4 = 0 Then
            BackCount = BackCount + 1
            MainFrm.stick4.Image = My.Forms.Graphics.stick_back.Image
            MainFrm.stick4.Tag = "0"
        Else
            FrontCount = FrontCount + 1
            MainFrm.stick4.Image = My.Forms.Graphics.stick_front.Image
            MainFrm.stick4.Tag = "1"
        End If
        ' Score rule: one stick down scores 2, all four down score 8, all four up score 12, and
        ' any other mix scores 0. For example, sticks 0,1,1,1 give BackCount=1 and a score of 2,
        ' while 0,0,1,1 give 0.
        If BackCount = 1 Then
            hlpscore = 2
        ElseIf BackCount = 4 Then
            hlpscore = 8
        ElseIf FrontCount = 4 Then
            hlpscore = 12
        Else
            hlpscore = 0
        End If
        ' The label shows the throw worked out from the four sticks, not a stored score.
        MainFrm.lbl_score.Text = hlpscore.ToString
        Meld("Step 3: Restoring Player Information")
        sqlstmt = "select * from Player where GME_ID =" & CInt(txt_game_id.Text)
        result = Get_player(sqlstmt)
        If result = False Then
            Cursor = Cursors.Default
            MsgBox("Could not retrieve Player Information, restore not possible")
            Return
        End If
        Meld("Step 3: Complete")
        Meld("Step 4: Restoring Pawn Locations")
        sqlstmt = "select * from Pawns where GME_ID =" & CInt(txt_game_id.Text)
        result = Get_Pawns(sqlstmt)
        If result = False Then
            Cursor = Cursors.Default
            MsgBox("Could not retrieve Pawn Information, restore not possible")
            Return
        End If
        ' RestorePawns draws the pawns that Get_Pawns has just loaded, so it must run after that
        ' call succeeds.
        result = RestorePawns()
        If result = False Then
            MsgBox("Could not retrieve Pawn Information, restore not possible")
            GameStage = "Idle"
            MainFrm.lbl_status.Items("status").Text = "Game idle"
            Return
        End If

        Meld("Step 5: Restoring Moves History")
        sqlstmt = "select * from MoveHistory where GME_ID =" & CInt(txt_game_id.Text)
        result = Get_MoveHistory(sqlstmt)
        If result = False Then
            Cursor = Cursors.Default
            MsgBox("Could not retrieve Moves History, restore not possible")
            Return
        End If

        ' With no history rows, both indexes go to -1 so they point at no entry.
        If MoveHistory Is Nothing = True Then
            MoveHistoryInx = -1
            KilledPawnInx = -1
            ' Step 6 is skipped below, so the struck pawns of the game before are dropped here.
            KilledPawns = Nothing
        Else
            ' The index points at the last entry; for example, five history rows give
            ' MoveHistoryInx = 4.
            MoveHistoryInx = MoveHistory.Length - 1
        End If
        ' Called in both branches, after MoveHistoryInx has been set.
        RebuildMoveCounts()
        If MoveHistory Is Nothing = False Then
            Meld("Step 6: Restoring Removed Pawns Information")
            sqlstmt = "select * from Killedpawns where GME_ID =" & CInt(txt_game_id.Text)
            result = Get_KilledPawns(sqlstmt)
            If result = False Then
                Cursor = Cursors.Default
                MsgBox("Could not retrieve Removed Pawns Information, restore not possible")
                Return
            End If
        End If

        ' A RemainingScore of -1 skips move calculation. If it equals the throw (for example both
        ' 8), GetPossibleMoves(8) runs for the full throw; if it differs (for example 4 left of an
        ' 8), GetHalfScorePossibilities runs instead.
        If RemainingScore <> -1 Then
            If RemainingScore = hlpscore Then    'we are at the beginning of a move-selection
                GetPossibleMoves(hlpscore)
            Else
                GetHalfScorePossibilities()
            End If
        End If
        ' Only "Silver" and "Gold" are matched; any other colour leaves the picture unchanged.
        Select Case (PlayerSequence(CurrentPlayer).myColor)
            Case "Silver"
                MainFrm.pctCurrPlayer.Image = My.Forms.Graphics.pb_silver.Image
            Case "Gold"
                MainFrm.pctCurrPlayer.Image = My.Forms.Graphics.pb_gold.Image
        End Select
        MainFrm.undo.Image = My.Forms.Graphics.pb_rollback_active.Image
        ' A finished game leaves Undo disabled.
        MainFrm.undo.Enabled = True
        Application.DoEvents()
        Cursor = Cursors.Default
        ' GameStage is set just before the test below, so the computer moves at once whenever the
        ' restored current player is the computer opponent.
        GameStage = "Running"
        ' Stop Game leaves this set, which would end the restored game at its first cast.
        UserBreaksOffGame = False
        FirstMoveMade = True
        MainFrm.StopGame.Enabled = True
        If GameStage = "Running" And PlayerSequence(CurrentPlayer).MyTypeOfPlayer = ComputerOpponent Then
            Application.DoEvents()
            ComputerDoBestMove()
        End If
        MainFrm.pctCurrPlayer.Select()
        ' The connection is closed only after every load step has finished.
        If Connect.State = ConnectionState.Open Then Connect.Close()
        Me.Close()
    End Sub
    ''' <summary>
    ''' For each pawn, stores its base location's name in the Tag of the picture at its current
    ''' location and draws the colour image there. Every path returns True.
    ''' </summary>
    Private Function RestorePawns() As Boolean
        For Each pawn In Pawns
            pawn.MyCurrentLocation.Tag = pawn.MyBaseLocation.Name
            Select Case (pawn.MyColor)
                Case "Silver"
                    ' A pawn whose current location is "WasteBin" gets its Tag set but no image.
                    If pawn.MyCurrentLocation.Name = "WasteBin" Then
                    Else
                        pawn.MyCurrentLocation.Image = My.Forms.Graphics.pb_silver.Image
                    End If
                Case "Gold"
                    If pawn.MyCurrentLocation.Name = "WasteBin" Then
                    Else
                        pawn.MyCurrentLocation.Image = My.Forms.Graphics.pb_gold.Image
                    End If
            End Select
        Next
        ' Sets the same current-player picture that btn_restore_Click sets again after the later
        ' steps.
        Select Case (PlayerSequence(CurrentPlayer).myColor)
            Case "Silver"
                MainFrm.pctCurrPlayer.Image = My.Forms.Graphics.pb_silver.Image
            Case "Gold"
                MainFrm.pctCurrPlayer.Image = My.Forms.Graphics.pb_gold.Image
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Zero selected rows disable restore and exactly one fills the fields; any other count leaves
    ''' the fields and the button as they were.
    ''' </summary>
    Private Sub lv_MouseClick(sender As Object, e As MouseEventArgs) Handles lv.MouseClick
        Select Case lv.SelectedItems.Count
            Case 0
                btn_restore.Enabled = False
            Case 1
                Dim item As ListViewItem = lv.SelectedItems.Item(0)
                txt_game_id.Text = item.Text
                txt_date.Text = item.SubItems(1).Text
                ' SubItems(1) holds the date and SubItems(2) the description, which is shortened
                ' to a width of 200 for the text box's font with path-style ellipsis.
                txt_description.Text = MainMod.CompactString(item.SubItems(2).Text, 200, txt_description.Font, TextFormatFlags.PathEllipsis)
                btn_restore.Text = "Restore Game " & txt_game_id.Text
                btn_restore.Enabled = True

        End Select
    End Sub
End Class
