' Lets the player undo moves by editing shared game state: MoveHistory, KilledPawns, Pawns,
' PlayerSequence, CurrentPlayer and RemainingScore. On load it lists MoveHistory newest first and
' preselects the latest record. Clicking or arrowing through the list rewrites a description of
' rolling back from the newest record down to the chosen one. The undo button can first save a
' restore point through SaveGame. It then walks MoveHistory from the end down to the chosen
' record, moving pawns back and reviving pawns that move killed. Finally it truncates the history,
' restores score and turn, and hands play to a human or the computer.
Imports System.Data.SQLite
Public Class Rollback


    Private Sub Rollback_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Enabled before the list is filled so that SelecteerRestorePoint can switch it off again
        ' when there is no history; swapping these lines would leave the button on with nothing to
        ' undo.
        btn_undo.Enabled = True
        SelecteerRestorePoint()
        Call SetUitleg()
        ' The description is prefilled only when the checkbox already starts checked; otherwise
        ' chk_restorepoint_CheckedChanged fills it later.
        If chk_restorepoint.Checked = True Then

            Txt_Description.Enabled = True
            Txt_Description.Text = GenerateDescription()
        End If
    End Sub
    ''' <summary>
    ''' Fills lv with one row per record in the column order RecNum, alias, move number, source,
    ''' destination, kill count, score, remaining score. The text builders in this form read
    ''' sub-items 1, 3, 4 and 5 by position, so the columns must keep this order.
    ''' </summary>
    Private Sub SelecteerRestorePoint()
        lv.Items.Clear()
        Dim pb As PictureBox = Nothing
        Dim li As ListViewItem

        ' No recorded move is represented by MoveHistory being Nothing, which is also what
        ' btn_undo_Click leaves after rolling back to the first record.
        If MoveHistory Is Nothing Then
            Meld("Nothing to go back to yet..")
            btn_undo.Enabled = False
            Exit Sub
        End If

        ' Walking the array backwards puts the newest record in row 0, so with records 0, 1 and 2
        ' the rows read 2, 1, 0.
        For i = MoveHistory.Length - 1 To 0 Step -1

            Dim lvi As New ListViewItem()

            lvi.Text = MoveHistory(i).RecNum.ToString
            lvi.SubItems.Add(PlayerSequence(MoveHistory(i).PlayerInx).myAlias)
            lvi.SubItems.Add(CStr(MoveHistory(i).MoveNumber))

            pb = MoveHistory(i).Source
            ' Only the last two characters of the picture box name are shown as the square label.
            lvi.SubItems.Add(Strings.Right(pb.Name, 2))

            pb = MoveHistory(i).Destination
            lvi.SubItems.Add(Strings.Right(pb.Name, 2))
            lvi.SubItems.Add(CStr(MoveHistory(i).KillCount))
            lvi.SubItems.Add(CStr(MoveHistory(i).Score))
            lvi.SubItems.Add(CStr(MoveHistory(i).RemainingScore))
            lv.Items.Add(lvi)
        Next
        ' Get at least one selected item.
        lv.Items.Item(0).Selected = True
        ' Preselecting row 0 makes the default rollback a single move, the most recent one.
        lv.Items.Item(0).Focused = True
        lv.Focus()
        lv.FocusedItem = lv.Items(0)
        lv.Select()
        Dim sel = lv.Items.Count - 1

        If lv.SelectedItems.Count = 0 Then Exit Sub  'Nothing selected in listview.
        li = lv.SelectedItems.Item(0)

        txt_selection.Text = "Roll back Move Number " + li.Text
        ' Sub-item 4 is the destination and sub-item 3 the source, so the text describes moving
        ' the pawn from where it landed back to where it started.
        txt_selection.Text = txt_selection.Text + vbNewLine + "Move Pawn on " + li.SubItems.Item(4).Text + " back to " + li.SubItems.Item(3).Text

        ' Sub-item 5 is the kill count; the revival line is shown only when that move removed
        ' pawns.
        If li.SubItems.Item(5).Text <> "0" Then
            txt_selection.Text = txt_selection.Text + vbNewLine + "Undo the removal of " + li.SubItems.Item(5).Text + " pawn(s)"
        End If
        txt_selection.Text = txt_selection.Text + vbNewLine + "Give turn to make move back to player " + li.SubItems.Item(1).Text
        Exit Sub

    End Sub
    ''' <summary>
    ''' Writes to the status strip item keyed "status". DoEvents lets the text repaint during long
    ''' work, such as the save that MakeRestorePoint passes this method to as a progress callback.
    ''' </summary>
    Private Sub Meld(txt As String)
        lbl_status.Items.Item("status").Text = txt
        Application.DoEvents()
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    Private Sub lv_KeyUp(sender As Object, e As KeyEventArgs) Handles lv.KeyUp
        Dim sel As Integer
        Dim li As ListViewItem

        ' sel is the row count minus one and is compared with the selected row's RecNum text. An
        ' equal value means the newest record is chosen; otherwise the text describes a range.
        sel = lv.Items.Count - 1

        Select Case e.KeyCode
            Case Keys.Up, Keys.Down

                If lv.SelectedItems.Count = 0 Then Exit Sub
                li = lv.SelectedItems.Item(0)
                If li.Text = sel.ToString Then
                    txt_selection.Text = "Roll back Move Number " + li.Text
                    txt_selection.Text = txt_selection.Text + vbNewLine + "Move Pawn on " + li.SubItems.Item(4).Text + " back to " + li.SubItems.Item(3).Text

                    If li.SubItems.Item(5).Text <> "0" Then
                        txt_selection.Text = txt_selection.Text + vbNewLine + "Undo the removal of " + li.SubItems.Item(5).Text + " pawn(s)"
                    End If
                    txt_selection.Text = txt_selection.Text + vbNewLine + "Give turn to make move back to player " + li.SubItems.Item(1).Text
                Else
                    ' With five rows sel is 4, so choosing RecNum 2 shows "Roll back Moves from
                    ' Number 4 to Number 2", followed by the details of record 2 only.
                    txt_selection.Text = "Roll back Moves from Number " + sel.ToString + " to Number " + li.Text + " (Top down)"
                    txt_selection.Text = txt_selection.Text + vbNewLine + "Move Pawn on " + li.SubItems.Item(4).Text + " back to " + li.SubItems.Item(3).Text

                    If li.SubItems.Item(5).Text <> "0" Then
                        txt_selection.Text = txt_selection.Text + vbNewLine + "Undo the removal of " + li.SubItems.Item(5).Text + " pawn(s)"
                    End If
                    txt_selection.Text = txt_selection.Text + vbNewLine + "Give turn to make move back to player " + li.SubItems.Item(1).Text

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Gives the same description as lv_KeyUp for mouse selection, and acts only when exactly one
    ''' row is selected.
    ''' </summary>
    Private Sub lv_MouseClick(sender As Object, e As MouseEventArgs) Handles lv.MouseClick
        Dim z As Integer
        Dim li As ListViewItem


        z = lv.SelectedItems.Count
        Dim sel = lv.Items.Count - 1

        If z = 1 Then
            li = lv.SelectedItems.Item(0)
            If li.Text = sel.ToString Then
                txt_selection.Text = "Roll back Move Number " + li.Text
                txt_selection.Text = txt_selection.Text + vbNewLine + "Move Pawn on " + li.SubItems.Item(4).Text + " back to " + li.SubItems.Item(3).Text

                If li.SubItems.Item(5).Text <> "0" Then
                    txt_selection.Text = txt_selection.Text + vbNewLine + "Undo the removal of " + li.SubItems.Item(5).Text + " pawn(s)"
                End If
                txt_selection.Text = txt_selection.Text + vbNewLine + "Give turn to make move back to player " + li.SubItems.Item(1).Text
            Else
                txt_selection.Text = "Roll back Moves from Number " + sel.ToString + " to Number " + li.Text + " (Top down)"
                txt_selection.Text = txt_selection.Text + vbNewLine + "Move Pawn on " + li.SubItems.Item(4).Text + " back to " + li.SubItems.Item(3).Text

                If li.SubItems.Item(5).Text <> "0" Then
                    txt_selection.Text = txt_selection.Text + vbNewLine + "Undo the removal of " + li.SubItems.Item(5).Text + " pawn(s)"
                End If
                txt_selection.Text = txt_selection.Text + vbNewLine + "Give turn to make move back to player " + li.SubItems.Item(1).Text

            End If
        End If

    End Sub
    Private Sub SetUitleg()

        Dim txt As String = "Note:" & vbNewLine & "All Moves that are rolled back are permanently removed from the Moves History. " _
                             & "Consider to create a restorepoint if you want to be able to undo the restore."
        Txt_uitleg.Text = txt


    End Sub

    ''' <summary>
    ''' Checking regenerates the timestamped description. Unchecking clears and disables it;
    ''' btn_undo_Click checks for an empty description only while the box is checked.
    ''' </summary>
    Private Sub chk_restorepoint_CheckedChanged(sender As Object, e As EventArgs) Handles chk_restorepoint.CheckedChanged
        If chk_restorepoint.Checked = True Then

            Txt_Description.Enabled = True
            Txt_Description.Text = GenerateDescription()
        Else
            Txt_Description.Text = ""
            Txt_Description.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Year, month and day are not padded, while hours, minutes and seconds are padded by prefixing
    ''' "0" and keeping two characters. So 14:05:09 on day 3 reads "...-3 14:05:09", since
    ''' Right("05", 2) = "05" and Right("014", 2) = "14".
    ''' </summary>
    Private Function GenerateDescription() As String

        Dim beschrijving As String = "Restore Point for Rollback" &
            " on " & Date.Now.Year.ToString & "-" & Date.Now.Month.ToString &
            "-" & Date.Now.Day.ToString & " " & Strings.Right("0" & Date.Now.Hour.ToString, 2) &
            ":" & Strings.Right("0" & Date.Now.Minute.ToString, 2) & ":" & Strings.Right("0" & Date.Now.Second.ToString, 2)
        Return beschrijving

    End Function

    Private Sub btn_undo_Click(sender As Object, e As EventArgs) Handles btn_undo.Click
        Dim score As Integer

        Dim RestorePointOK As Boolean = False
        Dim ErrorMessage As String = ""
        Dim pbsource As PictureBox = Nothing
        Dim pbDestination As PictureBox = Nothing
        Dim pawninx As Integer = -1
        Dim NewCount As Integer = -1
        Dim NewHistory() As MoveHistoryRecord

        If lv.SelectedItems.Count = 0 Then Exit Sub

        ' The restore point is written before any board change, so the saved game holds the
        ' position from before the rollback.
        If chk_restorepoint.Checked = True Then

            If Len(Txt_Description.Text) = 0 Then
                MsgBox("Please give this save game a description first.", MsgBoxStyle.Exclamation, "Rollback says:")
                Txt_Description.Select()
                Exit Sub
            End If

            MakeRestorePoint(RestorePointOK, ErrorMessage)

            If RestorePointOK = False Then
                ' A failed save asks the user what to do: Yes continues the rollback and No
                ' cancels it with a status message.
                Select Case MsgBox("Failed to make a restorepoint: " + vbNewLine + ErrorMessage + vbNewLine + "Continue with Rollback anyway?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Rollback says:")
                    Case MsgBoxResult.Ok
                    Case MsgBoxResult.Yes
                    Case Else
                        Meld("Rollback cancelled.")
                        Exit Sub
                End Select
            End If
        End If

        If Debugrun Then WriteLog("[RollBack] start")
        Dim li As ListViewItem = lv.SelectedItems.Item(0)
        ' The selected row's RecNum is used directly as a MoveHistory index, so the loop undoes
        ' every record from the last index down to and including it.
        Dim lowrange As Integer = CInt(li.Text)
        If Debugrun Then WriteLog("Rollback ------------------")

        ' Records are undone newest first, so a pawn that later moved again from an earlier move's
        ' destination is returned before that earlier move is reversed.
        For i = MoveHistory.Length - 1 To lowrange Step -1
            pawninx = MoveHistory(i).PawnInx
            pbsource = MoveHistory(i).Source
            pbDestination = MoveHistory(i).Destination
            pbsource.Image = pbDestination.Image
            ' A square's Tag holds the base-location name of the pawn on it, and an empty Tag, as
            ' set on the destination just after this, marks the square as empty.
            pbsource.Tag = Pawns(pawninx).MyBaseLocation.Name

            pbDestination.Image = Nothing
            pbDestination.Tag = ""

            'update currentlocation
            Pawns(pawninx).MyCurrentLocation = pbsource
            If Debugrun Then WriteLog("Rollback PawnInx=" + CStr(MoveHistory(i).PawnInx))
            If Debugrun Then WriteLog("Rollback Pbsource.name=" & pbsource.Name)
            If Debugrun Then WriteLog("Rollback pbDestination.name=" & pbDestination.Name)
            If Debugrun Then WriteLog("Rollback pbDestination.tag=" & pbDestination.Tag)
            If Debugrun Then WriteLog("Rollback Pbsource.tag=" & pbsource.Tag)
            If Debugrun Then WriteLog("[RollBack] terugzetten pawn van " & pbDestination.Name & " naar " & pbsource.Name)
            If Debugrun Then WriteLog("Rollback ------------------")

            ' Pawns removed by this move are put back only after the moving pawn has left their
            ' squares.
            If MoveHistory(i).KillCount <> 0 Then 'verwijderde pawns terugzetten
                If Debugrun Then WriteLog("[RollBack] Killcount <>0 , dus pawns terugzetten")
                ReviveKilledPawns(MoveHistory(i).RecNum)
            End If
        Next i

        ' Score and RemainingScore come from the earliest undone record, so the returned player
        ' resumes with what it had before that move: what was left after it plus the squares it
        ' covered, counted from the square names as DoBoardDragDrop counts them.
        score = MoveHistory(lowrange).Score
        MainFrm.lbl_score.Text = score.ToString
        RemainingScore = MoveHistory(lowrange).RemainingScore + CellsCovered(PlayerSequence(MoveHistory(lowrange).PlayerInx).myColor, MoveHistory(lowrange).Source, MoveHistory(lowrange).Destination)

        'vervang movehistory met nieuwe tot en met RecNum
        If lowrange = 0 Then
            If Debugrun Then WriteLog("[RollBack] undo rec = 0 dus legen History")
            MoveHistory = Nothing
        Else
            If Debugrun Then WriteLog("[RollBack] lengte History =" & MoveHistory.Length)
            ' Copies records 0 to lowrange - 1, growing NewHistory one slot at a time. A history
            ' of 6 with lowrange 4 keeps indexes 0 to 3, giving a length of 4.
            For i = 0 To lowrange - 1
                If NewHistory Is Nothing Then
                    NewCount = 0
                Else
                    NewCount += 1
                End If
                ReDim Preserve NewHistory(NewCount)
                NewHistory(NewCount) = MoveHistory(i)
            Next

            MoveHistory = NewHistory
            If Debugrun Then WriteLog("[RollBack] na rollback lengte History =" & MoveHistory.Length)
        End If


        'settings
        RebuildMoveCounts()
        ' MoveHistoryInx is pointed at the last kept record, and is left untouched when the
        ' history was emptied.
        If MoveHistory IsNot Nothing Then
            MoveHistoryInx = MoveHistory.Length - 1
        End If

        ' The list rows are not refreshed after the rollback and no longer match MoveHistory, so a
        ' second undo from this form is blocked.
        btn_undo.Enabled = False
        btn_exit.Select()

        'bepaal wie aan de beurt is 
        For i = 0 To 1
            If PlayerSequence(i).myAlias = li.SubItems.Item(1).Text Then
                CurrentPlayer = i
            End If
        Next
        ' Only "Silver" and "Gold" change the current-player picture; any other colour leaves it
        ' as it was.
        Select Case PlayerSequence(CurrentPlayer).myColor
            Case "Silver"
                MainFrm.pctCurrPlayer.Image = Graphics.pb_silver.Image
            Case "Gold"
                MainFrm.pctCurrPlayer.Image = Graphics.pb_gold.Image
        End Select



        ' The whole cast back gets the full move list, a half left the half-score list.
        If RemainingScore = score Then
            Call GetPossibleMoves(score)
        Else
            Call GetHalfScorePossibilities()
        End If

        Meld("Rollback completed, click Exit to return to Game.")
        ' The game resumes mid-turn: a score is pending, so casting stays disabled and the board
        ' waits for a pawn selection.
        GameStage = "Running"
        ' As ProcessThrow leaves the board while a score is being spent.
        MainFrm.btn_cast.Enabled = False
        MainFrm.btn_cast.Image = Graphics.pb_cast_disabled.Image
        Waiting4Selection = True

        ' A human opponent gets the move options and a prompt; a computer opponent moves at once,
        ' while this form is still open.
        Select Case PlayerSequence(CurrentPlayer).MyTypeOfPlayer
            Case HumanOpponent
                MainFrm.move_options.Enabled = True
                MainFrm.move_options.Image = Graphics.pb_moves_enabled.Image
                MainFrm.lbl_status.Items("status").Text = PlayerSequence(CurrentPlayer).myAlias & " make your move."

            Case ComputerOpponent
                Call ComputerDoBestMove()
        End Select
        If Debugrun Then WriteLog("Rollback gives turn back to " & PlayerSequence(CurrentPlayer).myAlias)

    End Sub
    ''' <summary>
    ''' Works in two passes. First, every killed entry whose MoveInx equals the given record number
    ''' is redrawn by colour on its KillingField, tagged, relocated and marked with -1. The second
    ''' pass rebuilds KilledPawns from the unmarked entries. With MoveInx values 3, 5 and 3 and an
    ''' argument of 3, only the entry for 5 remains; if nothing remains, KilledPawns becomes
    ''' Nothing.
    ''' </summary>
    Private Sub ReviveKilledPawns(MoveInx As Integer)

        Dim x As Integer = 0
        Dim pb As PictureBox = Nothing
        Dim NewArray() As KilledPawnsRecord = Nothing
        Dim NewCount As Integer = -1

        'pawns terugzetten

        If Debugrun Then WriteLog("[RollBack-ReviveKilledPawns] start")
        For i = 0 To KilledPawns.Length - 1
            If KilledPawns(i).MoveInx = MoveInx Then
                x = KilledPawns(i).PawnInx
                If Debugrun Then WriteLog("[RollBack-ReviveKilledPawns] Gevonden Killed pawninx= " & x)
                pb = KilledPawns(i).KillingField
                ' Any colour other than "Silver" is drawn with the gold image.
                If Pawns(x).MyColor = "Silver" Then
                    pb.Image = Graphics.pb_silver.Image
                Else
                    pb.Image = Graphics.pb_gold.Image
                End If
                pb.Tag = Pawns(x).MyBaseLocation.Name
                If Debugrun Then WriteLog("[RollBack-ReviveKilledPawns] terugzetten van WasteBin naar " & pb.Name)
                Pawns(x).MyCurrentLocation = pb
                KilledPawns(i).MoveInx = -1     'mark for removal
            End If

        Next

        'herbouw KilledPawns zonder de naar de movehistory teruggezette pawns.
        For i = 0 To KilledPawns.Length - 1
            If KilledPawns(i).MoveInx <> -1 Then
                If NewArray Is Nothing Then
                    NewCount = 0
                    ReDim NewArray(0)
                Else
                    NewCount = NewCount + 1
                    ReDim Preserve NewArray(NewCount)
                End If
                NewArray(NewCount) = KilledPawns(i)
            End If
        Next
        KilledPawns = NewArray
        If Debugrun Then WriteLog("[RollBack-ReviveKilledPawns] einde")

    End Sub
    ''' <summary>
    ''' Takes a new game ID from GME_SEQ1_NEXTVAL into SaveGame's ID box, then writes the game under
    ''' the typed description. Success and any error text come back through the ByRef arguments, and
    ''' Meld receives progress messages.
    ''' </summary>
    Private Sub MakeRestorePoint(ByRef RestorePointOK As Boolean, ByRef ErrorMsg As String)

        Me.Cursor = Cursors.AppStarting

        ' The restore point is saved as a game whose ID SaveGame holds, so that doRollBack removes
        ' this restore point when a step fails.
        SaveGame.txt_game_id.Text = GME_SEQ1_NEXTVAL().ToString
        RestorePointOK = SaveGame.WriteGame(Txt_Description.Text, AddressOf Meld, ErrorMsg)

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Closes the shared Connect connection if it is open, and clears the description so it does
    ''' not remain for the next time the form is shown.
    ''' </summary>
    Private Sub btn_exit_Click(sender As Object, e As EventArgs) Handles btn_exit.Click
        If Connect.State = ConnectionState.Open Then
            Connect.Close()
        End If
        Txt_Description.Text = ""
        Me.Close()

    End Sub
End Class
