Module MainMod

    ''' <summary>
    ''' Handles one cast. A pending user break is checked before anything else, so it takes
    ''' precedence over the thrown score. A zero score passes the turn at once. Otherwise
    ''' RemainingScore is set and the cast button is locked before the moves are computed.
    ''' </summary>
    Sub ProcessThrow(ByRef Score As Integer)
        '------------------------
        'Possible returncodes are
        '0                       No score, switch players, game continues
        '1                       Bast Move is taken, switch players if necessary
        '2                       No possible moves, switch players, game continues
        '100                     Idle
        '101                     Game ends by player break
        '102                     Game ends in a draw
        '103                     Game ends in a victory
        '------------------------

        'Hier wordt het voorgerekende score verwerkt.
        Dim msg As String = ""
        Dim tekst As String
        Dim Result As Integer

        'Verstek eerst of het spel door de speler beeindigd is
        If UserBreaksOffGame Then
            '------------------------
            'Possible returncodes are
            '100                     Idle
            '101                     Game ends by player break
            '102                     Game ends in a draw
            '103                     Game ends in a victory
            '------------------------

            GameStage = "Idle"
            Info("User has ended this Game")
            'End by break

            MainFrm.btn_cast.Image = Graphics.pb_cast_disabled.Image
            MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
            Application.DoEvents()
            MainFrm.StopGame.Enabled = False
            MainFrm.move_options.Enabled = False
            MainFrm.btn_cast.Enabled = False

            Waiting4Selection = False
            Exit Sub
        End If

        ' A zero cast passes the turn without any move search.
        If Score = 0 Then
            '------------------------
            'Possible returncodes are
            '0                       No score, switch players, game continues
            '------------------------

            msg = "No score for " & PlayerSequence(CurrentPlayer).myAlias
            SwapPlayers(msg)

            Exit Sub
        End If

        'Normal processing.
        RemainingScore = Score
        ' Casting is blocked while this score is being spent.
        MainFrm.btn_cast.Image = Graphics.pb_cast_disabled.Image
        MainFrm.btn_cast.Enabled = False
        Waiting4Selection = True
        GetPossibleMoves(Score)

        ' Nothing here means neither a full-score nor a half-score move exists.
        If PossibleMoves Is Nothing Then
            '------------------------
            'Possible returncodes are
            '2                       No possible moves, switch players, game continues
            ' or the Game ends in a Draw if AantalSubsequentZeroPossibleMoves = 10
            '------------------------

            'Possible end of the game. Find out
            AantalSubsequentZeroPossibleMoves += 1

            ' After 10 such casts in a row, a human current player is asked about a draw, while a
            ' computer current player ends the game as a draw at once.
            If AantalSubsequentZeroPossibleMoves = 10 Then
                If PlayerSequence(CurrentPlayer).MyTypeOfPlayer = HumanOpponent Then
                    'User asks to end the draw
                    tekst = "No player could move several times in a row. Call it a Draw?"
                    Result = MsgBox(tekst, MsgBoxStyle.YesNo, "Tablan asks:")
                    ' The counter restarts before the answer is known, so declining means another
                    ' 10 blocked casts before the next question.
                    AantalSubsequentZeroPossibleMoves = 0 'Reset

                    ' A Yes answer ends the game as a draw.
                    If Result = MsgBoxResult.Yes Or Result = MsgBoxResult.Ok Then
                        '------------------------
                        'Possible returncodes are
                        '101                     Game ends by agreement
                        '------------------------

                        GameStage = "Idle"
                        MainFrm.StopGame.Enabled = False
                        MainFrm.move_options.Enabled = False
                        MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
                        MainFrm.btn_cast.Enabled = False
                        MainFrm.btn_cast.Image = Graphics.pb_cast_disabled.Image
                        MainFrm.undo.Enabled = False
                        MainFrm.undo.Image = Graphics.pb_rollback_inactive.Image
                        Waiting4Selection = False

                        MainFrm.pctCurrPlayer.Image = Graphics.pb_grey.Image
                        MainFrm.draw.Image = Graphics.pb_draw_inactive.Image
                        MainFrm.yield.Image = Graphics.pb_yield_inactive.Image

                        'End by agreement
                        Info("Game ends in a draw")
                        MsgBox("Game ends in a draw", MsgBoxStyle.Information, "Game Over")

                        Exit Sub
                    Else
                        '------------------------
                        'Possible returncodes are
                        '2                       No possible moves, switch players, game continues
                        '------------------------

                        msg = "Game continues. No possible moves for " & PlayerSequence(CurrentPlayer).myAlias
                        SwapPlayers(msg)

                        Exit Sub
                    End If
                Else
                    '------------------------
                    'Possible returncodes are
                    '102                     Game ends in a draw
                    '------------------------

                    tekst = "No possible moves for either sides for 10 times in a row. Game ends in a draw."
                    Info(tekst)
                    GameStage = "Idle"
                    MainFrm.move_options.Enabled = False
                    MainFrm.StopGame.Enabled = False
                    MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
                    MainFrm.btn_cast.Enabled = False
                    MainFrm.btn_cast.Image = Graphics.pb_cast_disabled.Image
                    MainFrm.undo.Enabled = False
                    MainFrm.undo.Image = Graphics.pb_rollback_inactive.Image
                    Waiting4Selection = False

                    MainFrm.draw.Image = Graphics.pb_draw_inactive.Image
                    MainFrm.yield.Image = Graphics.pb_yield_inactive.Image
                    MainFrm.pctCurrPlayer.Image = Graphics.pb_grey.Image
                    MsgBox(tekst, MsgBoxStyle.Information, "Game Over")

                    Exit Sub
                End If
            End If

            'No possible moves, swap players, Game continues
            msg = "No possible moves for " & PlayerSequence(CurrentPlayer).myAlias
            SwapPlayers(msg)

            Exit Sub
        Else
            ' Any other player type starts no action, and the turn waits.
            Select Case PlayerSequence(CurrentPlayer).MyTypeOfPlayer
                Case HumanOpponent
                    'Move can be done by this player
                    'Wait for it
                    '------------------------
                    'Possible returncodes are
                    '0                     User makes a move
                    '------------------------

                    Info(PlayerSequence(CurrentPlayer).myAlias & " please make your move.")
                    MainFrm.move_options.Enabled = True
                    MainFrm.move_options.Image = Graphics.pb_moves_enabled.Image
                Case ComputerOpponent
                    '------------------------
                    'Possible returncodes are
                    '1                     Computer makes the best move
                    '------------------------

                    ComputerDoBestMove()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Returns False when a destination from 37 to 47 has any higher home cell up to 48 that is
    ''' vacant, uninitialised, unidentifiable or held by the opponent. Destination 45, for example,
    ''' is allowed only if 46, 47 and 48 all hold own pawns.
    ''' </summary>
    Function CheckOKRule8(ByRef BestemmingNummer As Integer) As Boolean
        'Rule 8 handling.
        'Rule 8 says: Only move on higher numbers if a lower number is
        'blocked by your own pawns or vacant
        'Function tests if upper numbered Cells have already been blocked at higher numbered Cells

        Dim ReturnVal As Boolean = True
        Dim TestField As PictureBox = Nothing
        Dim MyColor As String = PlayerSequence(CurrentPlayer).myColor
        Dim BestemmingPawnIndex As Integer = -1

        Select Case MyColor
            Case "Gold"

            Case "Silver"

        End Select

        If Rule8 = False Then
            ReturnVal = True
        Else
            ' Cell 48 has no higher cells to check.
            If BestemmingNummer = 48 Then
                'Always allowed.
                ReturnVal = True
            Else
                ' Cells below 37 are outside the home area this rule covers.
                If BestemmingNummer < 37 Then
                    'No check needed
                    ReturnVal = True
                Else
                    For TestNummer = BestemmingNummer + 1 To 48
                        'Look at the Cell population for all numbers higher than the proposed destination.
                        Select Case MyColor
                            Case "Gold"
                                TestField = GetGoldDestination(TestNummer)
                            Case "Silver"
                                TestField = GetSilverDestination(TestNummer)
                        End Select

                        ' An untagged cell counts as blocking here. getRule8FreeDestination treats
                        ' the same cell as free, and CellIsIdeal skips it.
                        If TestField.Tag Is Nothing Then
                            'Not initialised yet, back out
                            ReturnVal = False
                            Exit For
                        Else
                            'Initialise test passed. Now test it.
                            If TestField.Tag = "" Then
                                'Vacant, back out
                                ReturnVal = False
                                Exit For
                            Else
                                'Occupied. Mine or others?
                                BestemmingPawnIndex = GetPawnInx(TestField)

                                ' A tag that names no known pawn also refuses the destination.
                                If BestemmingPawnIndex = -1 Then
                                    'Cannot find it, back out
                                    ReturnVal = False
                                    Exit For
                                Else
                                    'Index retrieved, check color of occupying pawn
                                    'If mine then iterate further, else back out
                                    If Pawns(BestemmingPawnIndex).MyColor = MyColor Then
                                        'Mine, continue
                                    Else
                                        'Others, back out
                                        ReturnVal = False
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If

            End If
        End If

        CheckOKRule8 = ReturnVal
    End Function

    ''' <summary>
    ''' Decides the game after each move that is not a same-cell drop. Returns True and resets the
    ''' whole UI when the game is over, whether by a win or a draw.
    ''' </summary>
    Function Chk4Win() As Boolean
        'Function checks whether one party has gotten all his pieces home, therefore either winning the game or drawing it.
        'Function returns True for end of game, False if still running

        'Rules for Winning:
        'A piece is home and can only move out of home if it's an exact score (Rule 5). To minimize this effect let's define:
        'Home of Gold = From 37 -> 48
        'Home of Silver = from 49 -> 60

        'A players piece is home if it occupies a Cell with Number > 36 for both Gold and Silver

        'There are 2 possibilities for the end of the game:
        '1. The losing player has no more pieces that can become home by rule 5
        '       Proposition: If the losing player cannot move a piece without sending it to Waste, and there are pieces waiting in Base then the game ends in victory by the opponent of the losing player.
        '       Example: Gold are 5 pieces in Base and 3 lost in Waste, Silver has 0 pieces in Base and 3 lost in Waste.
        '2. Both players have landed all remaining pieces
        '       Proposition: if all remaining pieces of the same color are home (i.e. on a Cell > 36) than that player wins, regardless whether still pieces in Base.

        Dim result As Boolean = False
        Dim msg As String = ""
        Dim Kleur As String = PlayerSequence(CurrentPlayer).myColor
        Dim AnderKleur As String = ""
        Dim WinPartijIndex As Integer = -1
        Dim Gold_Count As Integer
        Dim Silver_Count As Integer

        ' WinPartijIndex indexes the opponent of the player who just moved, and that opponent is
        ' the one tested for playable pieces.
        Select Case Kleur
            Case "Gold"
                AnderKleur = "Silver"
                WinPartijIndex = 1
            Case "Silver"
                AnderKleur = "Gold"
                WinPartijIndex = 0
        End Select

        'Proposition 1
        'Check if the losing player has still playable pieces
        If AantalSpeelbareStukken(AnderKleur) = 0 Then
            msg = PlayerSequence(WinPartijIndex).myAlias & " has no more playable pieces. "
            Gold_Count = LandedPieces("Gold")
            Silver_Count = LandedPieces("Silver")
            If Gold_Count = Silver_Count Then
                msg = "Both players brought " & Gold_Count & " Pieces home. Game ends in a draw."
                MainFrm.pctCurrPlayer.Image = Graphics.pb_grey.Image
            Else
                If Gold_Count > Silver_Count Then
                    ' Initplayers always puts Gold at Player.Gold and Silver at Player.Silver. For
                    ' example, Gold with 3 landed and Silver with 2 gives a Gold win by 1.
                    msg = msg & PlayerSequence(Player.Gold).myAlias & " has landed " & (Gold_Count - Silver_Count).ToString
                    msg = msg & " piece(s) more and wins the game."
                    MainFrm.pctCurrPlayer.Image = Graphics.pb_gold.Image
                Else
                    msg = msg & PlayerSequence(Player.Silver).myAlias & " has landed " & (Silver_Count - Gold_Count).ToString
                    msg = msg & " piece(s) more and wins the game."
                    MainFrm.pctCurrPlayer.Image = Graphics.pb_silver.Image
                End If
            End If
            result = True
        End If

        'Proposition 2
        'Player has all remaining pieces home
        If result = False Then
            ' Checks only the player who just moved. If every one of that player's pawns is in the
            ' WasteBin, AllLanded also returns True.
            If AllLanded() Then
                Gold_Count = LandedPieces("Gold")
                Silver_Count = LandedPieces("Silver")
                If Gold_Count = Silver_Count Then
                    msg = PlayerSequence(CurrentPlayer).myAlias & " finished the game. Both players brought " & Gold_Count & " Pieces home. Game ends in a draw."
                    MainFrm.pctCurrPlayer.Image = Graphics.pb_grey.Image
                Else
                    If Gold_Count > Silver_Count Then
                        msg = PlayerSequence(CurrentPlayer).myAlias & " finished the game. " & PlayerSequence(Player.Gold).myAlias & " has landed " & (Gold_Count - Silver_Count).ToString
                        msg = msg & " piece(s) more and wins the game."
                        MainFrm.pctCurrPlayer.Image = Graphics.pb_gold.Image
                    Else
                        msg = PlayerSequence(CurrentPlayer).myAlias & " finished the game. " & PlayerSequence(Player.Silver).myAlias & " has landed " & (Silver_Count - Gold_Count).ToString
                        msg = msg & " piece(s) more and wins the game."
                        MainFrm.pctCurrPlayer.Image = Graphics.pb_silver.Image
                    End If
                End If
                result = True
            End If
        End If

        'Do all resetting
        If result Then
            ' Shared reset for both outcomes. Only a win shows the crown.
            MainFrm.crown.Visible = Gold_Count <> Silver_Count
            GameStage = "Idle"
            MainFrm.StopGame.Enabled = False
            MainFrm.move_options.Enabled = False
            MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
            MainFrm.btn_cast.Enabled = False
            MainFrm.btn_cast.Image = Graphics.pb_cast_disabled.Image
            MainFrm.undo.Enabled = False
            MainFrm.undo.Image = Graphics.pb_rollback_inactive.Image
            MainFrm.draw.Image = Graphics.pb_draw_inactive.Image
            MainFrm.yield.Image = Graphics.pb_yield_inactive.Image

            Waiting4Selection = False

            Info(msg)
            MsgBox(msg, MsgBoxStyle.Information, "Game Over")
        End If

        Chk4Win = result
    End Function
    ''' <summary>
    ''' Counts pawns of Kleur that are neither in the WasteBin nor on cell 37 or higher.
    ''' </summary>
    Function AantalSpeelbareStukken(ByRef Kleur As String) As Integer
        'Functie geeft terug hoeveel stukken van deze kleur nog niet geland zijn en niet in de WasteBin staan
        Dim AantalNietLandStukken = 0
        Dim Positie = 0
        For Each stuk In Pawns
            If stuk.MyColor = Kleur And stuk.MyCurrentLocation.Name <> "WasteBin" Then
                'Het veldnummer staat in de naam van de cel
                Select Case Kleur
                    Case "Gold"
                        ' Gold cell names carry the number in their last two characters, Silver
                        ' names in characters 4 and 5. CInt throws if those characters are not
                        ' digits.
                        Positie = CInt(Right(stuk.MyCurrentLocation.Name, 2))
                    Case "Silver"
                        Positie = CInt(Mid(stuk.MyCurrentLocation.Name, 4, 2))
                End Select

                If Positie < 37 Then
                    AantalNietLandStukken += 1
                End If

            End If
        Next
        AantalSpeelbareStukken = AantalNietLandStukken
    End Function

    ''' <summary>
    ''' Counts pawns of Kleur on cell 37 or higher, leaving out the WasteBin. It uses the same name
    ''' parsing as AantalSpeelbareStukken.
    ''' </summary>
    Function LandedPieces(Kleur As String) As Integer
        'Deze functie telt hoeveel stukken van deze kleur geland zijn (veldnummer 37 of hoger)
        Dim PawnCount As Integer = 0
        Dim PawnLocationValue As Integer = 0
        For Each pawn In Pawns
            If pawn.MyColor = Kleur And pawn.MyCurrentLocation.Name <> "WasteBin" Then
                'Het veldnummer staat in de naam van de cel
                Select Case Kleur
                    Case "Gold"
                        PawnLocationValue = CInt(Right(pawn.MyCurrentLocation.Name, 2))
                    Case "Silver"
                        PawnLocationValue = CInt(Mid(pawn.MyCurrentLocation.Name, 4, 2))
                End Select
                If PawnLocationValue >= 37 Then
                    PawnCount += 1
                End If
            End If
        Next
        LandedPieces = PawnCount
    End Function

    ''' <summary>
    ''' Returns False on the first non-wasted pawn of the current player below 37. Pawns in the
    ''' WasteBin are ignored.
    ''' </summary>
    Function AllLanded() As Boolean
        'Function checks whether all pawns of the current player are either on board or landed. If all Pawns of the current player are at or above position 37 Then function returns True. Else returns false

        Dim Success As Boolean = True
        Dim ChkPawncolor As String
        Dim Currentposition As Integer = 0

        For Each stuk In Pawns
            'Haal de waarde van de laatste twee getallen van de cel-naam van alle Pawns van de juiste kleur
            ChkPawncolor = PlayerSequence(CurrentPlayer).myColor
            If stuk.MyColor = ChkPawncolor And stuk.MyCurrentLocation.Name <> "WasteBin" Then
                'Het veldnummer staat in de naam van de cel
                Select Case ChkPawncolor
                    Case "Gold"
                        Currentposition = CInt(Right(stuk.MyCurrentLocation.Name, 2))
                    Case "Silver"
                        Currentposition = CInt(Mid(stuk.MyCurrentLocation.Name, 4, 2))
                End Select
                If Currentposition < 37 Then
                    'Not all pawns have landed yet
                    Success = False
                    Exit For
                End If
            End If
        Next
        AllLanded = Success
    End Function

    ''' <summary>
    ''' Passes the turn, unless the user has broken off the game, in which case the board goes idle
    ''' instead.
    ''' </summary>
    Sub SwapPlayers(Optional ByRef AddedMsg As String = "")
        'Debug. If necessary wipe
        If Debugrun = True Then
            WriteLog("[SwapPlayers] start")
        End If

        If UserBreaksOffGame Then
            GameStage = "Idle"
            Info("Game Idle")

            MainFrm.StopGame.Enabled = False
            MainFrm.btn_cast.Image = Graphics.pb_cast_disabled.Image
            MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
            Application.DoEvents()
            MainFrm.move_options.Enabled = False
            MainFrm.btn_cast.Enabled = False
            Waiting4Selection = False

            Exit Sub
        End If

        ' Only two players exist, so the index alternates between 0 and 1.
        CurrentPlayer += 1     'wissel van spelers
        If CurrentPlayer = 2 Then CurrentPlayer = 0

        'Make sure nothing can be clicked
        MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
        MainFrm.move_options.Enabled = False

        MainFrm.btn_cast.Enabled = True
        MainFrm.btn_cast.Image = Graphics.pb_cast_enabled.Image
        Waiting4Selection = False
        DiceClickBeingProcessed = False    'Reset
        RemainingScore = -1     'Reset

        ' The undo image turns active on the first turn change of the game.
        If FirstMoveMade = False Then
            FirstMoveMade = True
            MainFrm.undo.Image = Graphics.pb_rollback_active.Image
        End If

        If AddedMsg = "" Then
            Info(PlayerSequence(CurrentPlayer).myAlias & " please cast the sticks.")
        Else
            Info(AddedMsg & ", " & PlayerSequence(CurrentPlayer).myAlias & " please cast the sticks.")
        End If


        'Show the color of the current player.
        Select Case PlayerSequence(CurrentPlayer).myColor
            Case "Silver"
                MainFrm.pctCurrPlayer.Image = Graphics.pb_silver.Image
            Case "Gold"
                MainFrm.pctCurrPlayer.Image = Graphics.pb_gold.Image
        End Select

        ' The computer's cast starts from within this call. The lines below run only after that
        ' cast has been processed.
        If GameStage = "Running" And PlayerSequence(CurrentPlayer).MyTypeOfPlayer = ComputerOpponent Then
            MainFrm.btn_cast_Click(Nothing, Nothing)
        End If

        ' Moving focus to the player picture keeps keyboard focus away from the action buttons.
        MainFrm.pctCurrPlayer.Select()

        'Debug. If necessary wipe
        If Debugrun = True Then
            WriteLog("[SwapPlayers] einde")
        End If
    End Sub

    ''' <summary>
    ''' Builds the second-move list after a first move has been made, using RemainingScore as the
    ''' step. Only Destination2 is filled. The Destination1 highlights from the first move are
    ''' wiped.
    ''' </summary>
    Sub GetHalfScorePossibilities()
        'Volgens regel 7 van SpelUitleg
        '------------------------------
        'Deze sub bekijkt welke stukken met het nog resterende aantal punten kunnen verzetten, en naar welke positie
        'Het nog te verdelen aantal punten staat in RemainingScore
        'Welke stukken dat zijn hangt af van twee zaken
        '   1. Welke veldnummers zijn nog vrij (Regel 7.1 en 7.2 van spelregels)
        '   2. Welk nieuw veldnummer komt er precies uit als het te verdelen aantal punten wordt opgeteld bij het vorige nummer 
        '------------------------------
        'Uitgangsvraag is welke Cells vrij zijn.
        'Er wordt een waarde toegekend aan de Cell-tag-property
        'Indien Cell vrij: tag=""
        'Indien Cell bezet: tag=pawn.MyBaseLocation.Name

        Dim MyColor As String = PlayerSequence(CurrentPlayer).myColor
        Dim TheirColor As String = ""
        Dim Profit As Integer = 0
        Dim PawnZieAan As Integer = -1
        Dim PawnNieuweWaarde As Integer = -1
        Dim Destination As PictureBox = Nothing
        Dim PossibleMovesCount As Integer = 0
        Dim i As Integer = -1

        Select Case MyColor
            Case "Gold"
                TheirColor = "Silver"
            Case "Silver"
                TheirColor = "Gold"
        End Select

        'Clear the values of the list PossibleMoves
        If PossibleMoves Is Nothing = False Then
            PossibleMoves = Nothing
            PossibleMoves = Nothing
        End If

        'Clear the option min Cell to go to for all Pawns
        For i = 0 To Pawns.Length - 1
            Pawns(i).CanMove = False
            Pawns(i).Destination1 = Nothing
            Pawns(i).Destination2 = Nothing
        Next

        'Iterate all pawns of the current player
        For i = 0 To Pawns.Length - 1

            If Pawns(i).MyColor = MyColor And Pawns(i).MyCurrentLocation.Name <> "WasteBin" Then
                Select Case PlayerSequence(CurrentPlayer).myColor
                    Case "Gold"
                        PawnZieAan = CInt(Right(Pawns(i).MyCurrentLocation.Name, 2))
                        PawnNieuweWaarde = PawnZieAan + RemainingScore
                        ' Destinations beyond 48 do not exist, so the pawn is skipped.
                        If PawnNieuweWaarde > 48 Then Continue For

                        Destination = GetGoldDestination(PawnNieuweWaarde)
                    Case "Silver"
                        PawnZieAan = CInt(Mid(Pawns(i).MyCurrentLocation.Name, 4, 2))
                        PawnNieuweWaarde = PawnZieAan + RemainingScore
                        If PawnNieuweWaarde > 48 Then Continue For

                        Destination = GetSilverDestination(PawnNieuweWaarde)
                End Select

                'Enable Pawn if it is to be played on the field.
                If PawnZieAan < 37 Then
                    ' The returned index is discarded. The next tests rely on CellPopulationColor
                    ' describing Destination after this call.
                    GetPawnInx(Destination)

                    If CellPopulationColor <> MyColor Then
                        ' Same rule as for full-score moves: an opponent on cells 1 to 12 cannot
                        ' be hit.
                        If CellPopulationColor = TheirColor And PawnNieuweWaarde <= 12 Then
                            'No attack within the first 12 Cells
                        ElseIf CheckOKRule8(PawnNieuweWaarde) Then
                            'Price pr Pawn for hitting:
                            If CellPopulationColor = TheirColor Then
                                Profit = 1000   'High number because big bonus on hitting an enemy pawn
                            Else
                                'Empty Cell does not receive same status bonus as hitting a Pawn
                                'What constitutes a good move?
                                Profit = RemainingScore * 10

                                '1. The number of the Cell is close to the number of a Cell of the opposite set. step 1
                                If CellIsIdeal(PawnNieuweWaarde) Then
                                    Profit += 50
                                Else
                                    '2. The cell transitions from Base set to Start Set       step 2
                                    If PawnZieAan <= 12 And PawnNieuweWaarde > 12 Then
                                        Profit += 5
                                    Else
                                        If PawnZieAan >= 25 And PawnNieuweWaarde <= 37 Then
                                            Profit += 10
                                        Else
                                            '3. The Cell transitions from Start Set to Goal Set        step 4
                                            If PawnNieuweWaarde > 37 Then
                                                ' As in GetPossibleMoves, this is reached only after
                                                ' the ideal and transition tests fail, and it
                                                ' replaces the profit. A move from 30 to 38 scores
                                                ' 1000000; a move from 36 to 37 gets only +10.
                                                Profit = 1000000
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                            ' DestinationIsDecrmental is True only for destinations 34 to 36, so
                            ' landing moves are never reduced. A hit on 36 drops from 1000 to 700.
                            If Rule8 = True And DestinationIsDecrmental(PawnNieuweWaarde) Then
                                '------------------------------------------------------------------
                                'Destination bypasses higher numbered free Cells.
                                'Correct the price so this option is not overpriced
                                '------------------------------------------------------------------

                                Profit -= 300
                            End If

                            'Make room in the Possible moves list
                            If PossibleMoves Is Nothing Then
                                ' The first entry uses index 0 without increasing the count. Every
                                ' later entry adds one.
                                ReDim PossibleMoves(PossibleMovesCount)
                            Else
                                PossibleMovesCount += 1
                                ReDim Preserve PossibleMoves(PossibleMovesCount)
                            End If

                            'Write Info away in the array
                            PossibleMoves(PossibleMovesCount).PawnID = i
                            PossibleMoves(PossibleMovesCount).Source = Pawns(i).MyCurrentLocation

                            'Synchronise the populating of the possiblemoves list with the description fields
                            Select Case PlayerSequence(CurrentPlayer).myColor
                                Case "Gold"
                                    PossibleMoves(PossibleMovesCount).SourceDescription = GoldVelden.item(PawnZieAan)
                                    PossibleMoves(PossibleMovesCount).DestinationDescription = GoldVelden.item(PawnNieuweWaarde)
                                Case "Silver"
                                    PossibleMoves(PossibleMovesCount).SourceDescription = SilverVelden.item(PawnZieAan)
                                    PossibleMoves(PossibleMovesCount).DestinationDescription = SilverVelden.item(PawnNieuweWaarde)
                            End Select

                            PossibleMoves(PossibleMovesCount).Destination = Destination
                            PossibleMoves(PossibleMovesCount).Profit = Profit

                            'Mark this pawn as movable to the destination of the second move
                            Pawns(i).Destination2 = Destination
                            Pawns(i).CanMove = True
                        End If
                    End If
                End If
            End If
        Next

        'Sort descending on the Profit of the move. The higher the profit the higher it scrolls up.
        'http://www.codeproject.com/Tips/70278/A-simple-bubble-sort
        If PossibleMoves IsNot Nothing Then
            If PossibleMoves.Length > 1 Then
                ' Comb sort in descending Profit order. The gap shrinks by 1.3 down to 1, and
                ' sorting stops after a gap-1 pass with no swaps. With 7 entries the gaps are 4,
                ' 3, 2, 1. Equal profits keep no guaranteed order.
                Dim Gap As Long = PossibleMoves.Length - 1
                Dim Counter As Integer
                Dim tmp As PossibleMovesRecord
                Dim CompareInx As Long
                Do
                    Gap = Int(Gap / 1.3)
                    If Gap < 1 Then Gap = 1
                    Counter = 0
                    For i = 0 To PossibleMoves.Length - 1 - Gap
                        CompareInx = i + Gap
                        If PossibleMoves(i).Profit < PossibleMoves(CompareInx).Profit Then
                            tmp = PossibleMoves(i)
                            PossibleMoves(i) = PossibleMoves(CompareInx)
                            PossibleMoves(CompareInx) = tmp
                            Counter += 1
                        End If
                    Next
                Loop Until Counter = 0 And Gap = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists every move for this cast. First come full-score moves (Destination1), then half-score
    ''' moves (Destination2). PossibleMoves stays Nothing when no move exists.
    ''' </summary>
    Sub GetPossibleMoves(ByRef Score As Integer)
        'Deze sub bekijkt welke stukken met een gegeven score kunnen verzetten, en naar welke positie
        'De score staat in Score.
        'Eerst worden de zetten met de volledige score bepaald, daarna de zetten met de halve score.
        'Elke mogelijke zet krijgt een winstwaarde (Profit); de lijst wordt daarop aflopend gesorteerd.

        Dim MyColor As String = PlayerSequence(CurrentPlayer).myColor
        Dim TheirColor As String = ""
        ' CInt rounds halves to even. Score 1 gives HalfScore 0, Score 3 gives 2, Score 5 gives 2
        ' and Score 7 gives 4. With HalfScore 0 each pawn's half-score destination is the cell it
        ' already stands on.
        Dim HalfScore As Integer = CInt(Score / 2)
        Dim Profit As Integer = 0
        Dim PawnZieAan As Integer = -1
        Dim PawnNieuweWaarde As Integer = -1
        Dim Destination As PictureBox = Nothing
        Dim PossibleMovesCount As Integer = 0
        Dim i As Integer = -1

        'Housekeeping
        If VrijgekomenIndienMoved IsNot Nothing Then
            VrijgekomenIndienMoved = Nothing
            VrijgekomenIndienMoved = Nothing
        End If

        'Bepaal kleur van de TEGENSTANDER
        Select Case MyColor
            Case "Gold"
                TheirColor = "Silver"
            Case "Silver"
                TheirColor = "Gold"
        End Select

        'Clear the Possible Moves array and for all pawns reset their movement options
        If PossibleMoves Is Nothing = False Then
            PossibleMoves = Nothing
            PossibleMoves = Nothing
        End If

        'Clear the option min Cell to go to for all Pawns
        For i = 0 To Pawns.Length - 1
            Pawns(i).CanMove = False
            Pawns(i).Destination1 = Nothing
            Pawns(i).Destination2 = Nothing
        Next

        'Iterate all pawns
        For i = 0 To Pawns.Length - 1

            If Pawns(i).MyColor = MyColor And Pawns(i).MyCurrentLocation.Name <> "WasteBin" Then
                Profit = 0

                Select Case PlayerSequence(CurrentPlayer).myColor
                    'iterate the gold destinations
                    Case "Gold"
                        'On what number does the current pawn stand?
                        PawnZieAan = CInt(Right(Pawns(i).MyCurrentLocation.Name, 2))

                        'What is the new number of the Cell after the move?
                        PawnNieuweWaarde = PawnZieAan + Score
                        ' Cell 48 is the last cell, so a move that would overshoot it is not
                        ' listed.
                        If PawnNieuweWaarde > 48 Then Continue For

                        'Now know the two numbers. Use them to retrieve the destination
                        Destination = GetGoldDestination(PawnNieuweWaarde)
                    Case "Silver"
                        'On what number does the current pawn stand?
                        PawnZieAan = CInt(Mid(Pawns(i).MyCurrentLocation.Name, 4, 2))
                        PawnNieuweWaarde = PawnZieAan + Score
                        If PawnNieuweWaarde > 48 Then Continue For

                        'Now know the two numbers. Use them to retrieve the destination
                        Destination = GetSilverDestination(PawnNieuweWaarde)
                End Select

                'Only valid for current pawn if it hasn't reached its FINISH yet
                If PawnZieAan < 37 Then
                    ' The returned index is discarded. CellPopulationColor is read next and must
                    ' describe Destination.
                    GetPawnInx(Destination)

                    'Is Cell already occupied by other pawn of same color? Not allowed
                    If CellPopulationColor <> MyColor Then
                        ' Empty cells in 1 to 12 may be entered, but an opponent standing there
                        ' cannot be hit.
                        If CellPopulationColor = TheirColor And PawnNieuweWaarde <= 12 Then
                            'No attack within the first 12 Cells
                        ElseIf CheckOKRule8(PawnNieuweWaarde) Then
                            'Price pr Pawn for hitting:
                            If CellPopulationColor = TheirColor Then
                                Profit = 1000   'High number because big bonus on hitting an enemy pawn
                            Else
                                'Empty Cell does not receive same status bonus as hitting a Pawn
                                'What constitutes a good move?
                                Profit = Score * 10

                                '1. The number of the Cell is close to the number of a Cell of the opposite set. step 1
                                If CellIsIdeal(PawnNieuweWaarde) Then
                                    Profit += 50

                                Else
                                    '2. The cell transitions from Base set to Start Set       step 2
                                    If PawnZieAan <= 12 And PawnNieuweWaarde > 12 Then
                                        Profit += 5

                                    Else
                                        If PawnZieAan >= 25 And PawnNieuweWaarde <= 37 Then
                                            Profit += 10
                                        Else
                                            '3. The Cell transitions from Start Set to Goal Set        step 4
                                            If PawnNieuweWaarde > 37 Then
                                                ' This test is reached only when the earlier ones
                                                ' failed, and it replaces the profit instead of
                                                ' adding to it. A move from 30 to 38 scores 1000000.
                                                ' A move from 36 to 37 takes the +10 branch instead.
                                                ' An ideal destination above 37 gets only +50.
                                                Profit = 1000000
                                            End If

                                        End If
                                    End If
                                End If

                            End If
                            ' Same penalty as for half-score moves. Only destinations 34 to 36 can
                            ' be affected.
                            If Rule8 = True And DestinationIsDecrmental(PawnNieuweWaarde) Then
                                'Destination bypasses higher numbered free Cells.
                                'Correct the price so this option is not overpriced

                                Profit -= 300
                            End If

                            'Make room in the Possible moves list
                            If PossibleMoves Is Nothing Then
                                ReDim PossibleMoves(PossibleMovesCount)
                            Else
                                PossibleMovesCount += 1
                                ReDim Preserve PossibleMoves(PossibleMovesCount)
                            End If

                            'Write Info away in the array
                            PossibleMoves(PossibleMovesCount).PawnID = i
                            PossibleMoves(PossibleMovesCount).Source = Pawns(i).MyCurrentLocation
                            PossibleMoves(PossibleMovesCount).Destination = Destination
                            'Synchronise the populating of the possiblemoves list with the description fields

                            Select Case PlayerSequence(CurrentPlayer).myColor
                                Case "Gold"
                                    PossibleMoves(PossibleMovesCount).SourceDescription = GoldVelden.item(PawnZieAan)
                                    PossibleMoves(PossibleMovesCount).DestinationDescription = GoldVelden.item(PawnNieuweWaarde)
                                Case "Silver"
                                    PossibleMoves(PossibleMovesCount).SourceDescription = SilverVelden.item(PawnZieAan)
                                    PossibleMoves(PossibleMovesCount).DestinationDescription = SilverVelden.item(PawnNieuweWaarde)
                            End Select

                            PossibleMoves(PossibleMovesCount).Profit = Profit

                            'Mark this pawn as movable to the destination of the full score move
                            Pawns(i).Destination1 = Destination
                            Pawns(i).CanMove = True
                        End If
                    End If
                End If
            End If

        Next

        'Now the moves with half the score.
        Dim SingleCount As Integer = 0
        Dim DoubleCount As Integer = -1

        'Remember the last index of the full score moves.
        If PossibleMoves IsNot Nothing Then
            DoubleCount = PossibleMoves.Length - 1
        End If

        'Restart the iteration after every added half score move
        Do
            For i = 0 To Pawns.Length - 1

                ' A pawn already holding a half-score destination is skipped, which is what lets
                ' the restarting loop end.
                If Pawns(i).MyColor = MyColor And Pawns(i).Destination2 Is Nothing And Pawns(i).MyCurrentLocation.Name <> "WasteBin" Then
                    Select Case PlayerSequence(CurrentPlayer).myColor
                        'iterate the gold destinations
                        Case "Gold"
                            'On what number does the current pawn stand?
                            PawnZieAan = CInt(Right(Pawns(i).MyCurrentLocation.Name, 2))

                            'What is the new number of the Cell after the move?
                            PawnNieuweWaarde = PawnZieAan + HalfScore
                            If PawnNieuweWaarde > 48 Then Continue For

                            'Now know the two numbers. Use them to retrieve the destination
                            Destination = GetGoldDestination(PawnNieuweWaarde)
                        Case "Silver"
                            'On what number does the current pawn stand?
                            PawnZieAan = CInt(Mid(Pawns(i).MyCurrentLocation.Name, 4, 2))
                            PawnNieuweWaarde = PawnZieAan + HalfScore
                            If PawnNieuweWaarde > 48 Then Continue For

                            'Now know the two numbers. Use them to retrieve the destination
                            Destination = GetSilverDestination(PawnNieuweWaarde)
                    End Select

                    'Only valid for current pawn if it hasn't reached its FINISH yet
                    If PawnZieAan < 37 Then
                        ' Rule 8 is checked before the occupancy test here, unlike the full-score
                        ' pass.
                        If CheckOKRule8(PawnNieuweWaarde) = False Then Continue For

                        ' CellPopulationColor must describe Destination for the tests that follow.
                        GetPawnInx(Destination)

                        If DestinationIsConditional(Destination) And CellPopulationColor <> MyColor Then
                            '======================================================================================================================
                            'Destination Cell is vacated by a pawn that was already moved in this iteration.
                            'Therefore this pair of moves does not yield any profit
                            '======================================================================================================================

                            Profit = 0
                        Else
                            'Is Cell already occupied by other pawn of same color, or an opponent in the first 12 Cells? Not allowed
                            If CellPopulationColor = MyColor OrElse (CellPopulationColor = TheirColor And PawnNieuweWaarde <= 12) Then Continue For

                            'Price pr Pawn for hitting:
                            If CellPopulationColor = TheirColor Then
                                Profit = 1000   'High number because big bonus for attack

                            Else
                                'Empty Cell does not receive same status bonus as hitting a Pawn
                                'What constitutes a good move?
                                Profit = Score * 10
                                ' Half-score moves to an empty cell start at Score * 11, not Score
                                ' * 10, and they are priced with the full Score. With Score 4 this
                                ' gives 44 against 40 for a full-score move to an empty cell, so
                                ' on otherwise equal terms the half-score move sorts first.
                                Profit += Score
                                '1. The number of the Cell is close to the number of a Cell of the opposite set. step 1
                                If CellIsIdeal(PawnNieuweWaarde) Then
                                    Profit += 50

                                Else
                                    '2. The cell transitions from Base set to Start Set       step 2
                                    If PawnZieAan <= 12 And PawnNieuweWaarde > 12 Then
                                        Profit += 5

                                    Else
                                        If PawnZieAan >= 25 And PawnNieuweWaarde <= 37 Then
                                            Profit += 10
                                        Else
                                            '3. The Cell transitions from Start Set to Goal Set        step 4
                                            If PawnNieuweWaarde > 37 Then
                                                Profit = 1000000
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            If Rule8 = True And DestinationIsDecrmental(PawnNieuweWaarde) Then
                                'Destination bypasses higher numbered free Cells.
                                'Correct the price so this option is not overpriced
                                Profit -= 300
                            End If
                        End If

                        'Make room in the Possible moves list
                        If PossibleMoves Is Nothing Then
                            ReDim PossibleMoves(PossibleMovesCount)
                        Else
                            PossibleMovesCount += 1
                            ReDim Preserve PossibleMoves(PossibleMovesCount)
                        End If
                        SingleCount += 1
                        'Write Info away in the array
                        PossibleMoves(PossibleMovesCount).PawnID = i
                        PossibleMoves(PossibleMovesCount).Source = Pawns(i).MyCurrentLocation
                        PossibleMoves(PossibleMovesCount).Destination = Destination
                        'Synchronise the populating of the possiblemoves list with the description fields

                        Select Case PlayerSequence(CurrentPlayer).myColor
                            Case "Gold"
                                PossibleMoves(PossibleMovesCount).SourceDescription = GoldVelden.item(PawnZieAan)
                                PossibleMoves(PossibleMovesCount).DestinationDescription = GoldVelden.item(PawnNieuweWaarde)
                            Case "Silver"
                                PossibleMoves(PossibleMovesCount).SourceDescription = SilverVelden.item(PawnZieAan)
                                PossibleMoves(PossibleMovesCount).DestinationDescription = SilverVelden.item(PawnNieuweWaarde)
                        End Select

                        PossibleMoves(PossibleMovesCount).Profit = Profit
                        Pawns(i).Destination2 = Destination
                        Pawns(i).CanMove = True

                        ' The source cell of every accepted half-score candidate is recorded.
                        ' DestinationIsConditional later compares a destination against these
                        ' cells.
                        If VrijgekomenIndienMoved Is Nothing Then
                            ReDim VrijgekomenIndienMoved(0)
                        Else
                            ReDim Preserve VrijgekomenIndienMoved(VrijgekomenIndienMoved.Length)
                        End If

                        VrijgekomenIndienMoved(VrijgekomenIndienMoved.Length - 1) = Pawns(i).MyCurrentLocation

                        GoTo NextOccurrence
                    End If
                End If
            Next
            Exit Do
NextOccurrence:
        Loop

        'Only one half score move found: keep only the full score moves
        If SingleCount = 1 Then

            'Clear the half score destination for all Pawns
            For i = 0 To Pawns.Length - 1
                Pawns(i).Destination2 = Nothing
            Next

            Dim tempArray As PossibleMovesRecord() = Nothing
            Dim RedimMe As Integer = -1

            'Copy the full score moves back
            For i = 0 To DoubleCount
                If tempArray Is Nothing Then
                    RedimMe = 0
                    ReDim tempArray(0)
                Else
                    RedimMe += 1
                    ReDim Preserve tempArray(RedimMe)
                End If
                tempArray(RedimMe) = PossibleMoves(i)
            Next
            PossibleMoves = Nothing
            PossibleMoves = tempArray
        End If

        'Sort descending on the Profit of the move. The higher the profit the higher it scrolls up.
        'http://www.codeproject.com/Tips/70278/A-simple-bubble-sort

        If PossibleMoves Is Nothing = False Then
            If PossibleMoves.Length > 1 Then
                ' Same comb sort as in GetHalfScorePossibilities. The computer plays whichever
                ' entry ends at index 0.
                Dim Gap As Long = PossibleMoves.Length - 1
                Dim Counter As Integer
                Dim tmp As PossibleMovesRecord
                Dim CompareInx As Long
                Do
                    Gap = Int(Gap / 1.3)
                    If Gap < 1 Then Gap = 1

                    Counter = 0
                    For i = 0 To PossibleMoves.Length - 1 - Gap
                        CompareInx = i + Gap
                        If PossibleMoves(i).Profit < PossibleMoves(CompareInx).Profit Then
                            tmp = PossibleMoves(i)
                            PossibleMoves(i) = PossibleMoves(CompareInx)
                            PossibleMoves(CompareInx) = tmp
                            Counter += 1
                        End If
                    Next
                Loop Until Counter = 0 And Gap = 1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the highest home cell, from 48 down to 37, that is untagged, vacant or held by the
    ''' opponent. Returns -1 when own pawns fill all twelve cells.
    ''' </summary>
    Function getRule8FreeDestination() As Integer
        'Returns the highest Cell from 48 down to 37 that is not occupied by an own pawn

        Dim Teruggave As Integer = -1
        Dim TestNummer As Integer = -1
        Dim TestColor As String = PlayerSequence(CurrentPlayer).myColor
        Dim TestField As PictureBox = Nothing

        Select Case TestColor
            Case "Gold"
            Case "Silver"
        End Select

        For TestNummer = 48 To 37 Step -1
            Select Case TestColor
                Case "Gold"
                    TestField = GetGoldDestination(TestNummer)
                Case "Silver"
                    TestField = GetSilverDestination(TestNummer)
            End Select

            If TestField.Tag Is Nothing Then
                'Not initialised yet
                Teruggave = TestNummer
                Exit For

            Else
                'Initialise test passed. Now test it.
                If TestField.Tag = "" Then
                    'Vacant, back out
                    Teruggave = TestNummer
                    Exit For

                Else
                    'Occupied. Mine or others?
                    GetPawnInx(TestField)

                    If CellPopulationColor = TestColor Then
                        'Mine, continue
                    Else
                        'Others, back out
                        Teruggave = TestNummer
                        Exit For

                    End If
                End If
            End If
        Next

        getRule8FreeDestination = Teruggave
    End Function

    ''' <summary>
    ''' Looks up the highest free home cell. It flags destination 36 when that cell is 47, 43, 41 or
    ''' 39. It flags 35 and 36 for 46, and 34 to 36 for 45. Any other result, including -1, gives
    ''' False.
    ''' </summary>
    Function DestinationIsDecrmental(ByRef BestemmingNummer As Integer) As Boolean
        'Rule 8 handling.
        'Rule 8 says: Only move on higher numbers if a lower number is
        'blocked by your own pawns or vacant
        'Function tests if the destination bypasses the highest free Cell in the home area

        'Start waarde
        Dim ReturnVal As Boolean = False

        'Laat de hoogste vrije veldnummer vergelijken met het gewenste bestemmingsveldnummer
        Select Case getRule8FreeDestination()
            Case 47
                If BestemmingNummer = 36 Then
                    ReturnVal = True
                End If
            Case 46
                If BestemmingNummer = 36 Or BestemmingNummer = 35 Then
                    ReturnVal = True
                End If
            Case 45
                If BestemmingNummer = 36 Or BestemmingNummer = 35 Or BestemmingNummer = 34 Then
                    ReturnVal = True
                End If
            Case 43
                If BestemmingNummer = 36 Then
                    ReturnVal = True
                End If
            Case 41
                If BestemmingNummer = 36 Then
                    ReturnVal = True
                End If
            Case 39
                If BestemmingNummer = 36 Then
                    ReturnVal = True
                End If

        End Select
        DestinationIsDecrmental = ReturnVal
    End Function

    ''' <summary>
    ''' Matches by control name against the cells recorded as vacated during the current half-score
    ''' search.
    ''' </summary>
    Function DestinationIsConditional(ByRef Destination As PictureBox) As Boolean
        'Function returns a boolean on whether any pawn already moved 
        'had as location the destination
        'Functie checkt of de bestemming een veld is dat door een reeds verplaatst stuk is vrijgekomen

        Dim ReturnVal As Integer = 0

        If VrijgekomenIndienMoved IsNot Nothing Then
            For Each SourcePawn In VrijgekomenIndienMoved
                If SourcePawn.Name = Destination.Name Then
                    ReturnVal = -1
                    Exit For
                End If
            Next
        End If
        DestinationIsConditional = ReturnVal <> 0
    End Function

    Sub ComputerDoBestMove()
        '------------------------
        'Possible returncodes are
        '1                     Computer makes the best move
        '------------------------

        Dim ComputerbestSource As PictureBox
        Dim ComputerBestDestination As PictureBox

        'Tell the user what is happening
        Info(PlayerSequence(CurrentPlayer).myAlias & " makes his move.")

        Try
            ' After the sort, entry 0 holds the highest profit. If PossibleMoves is Nothing the
            ' access throws, and the catch passes the turn.
            ComputerbestSource = PossibleMoves(0).Source
            ComputerBestDestination = PossibleMoves(0).Destination

            'Do the move
            DoBoardDragDrop(ComputerBestDestination, Nothing, ComputerbestSource, ComputerBestDestination)
            Application.DoEvents()

        Catch ex As Exception
            MsgBox("[ ComputerDoBestMove] error: " & ex.Message & ". Swapping players")
            SwapPlayers()
        End Try
    End Sub
    Sub DoBoardDragDrop(ByRef sender As Object, ByRef e As DragEventArgs, pb_source As PictureBox, pb_sender As PictureBox)

        'Determine indexes
        Dim MyPawnInx As Integer = GetPawnInx(pb_source)
        Dim CellMoveCount As Integer = -1

        'Clear all movement orders
        ClearFieldInfo()
        ' Any drop resets the consecutive no-move counter, including a drop back on the pawn's own
        ' cell.
        AantalSubsequentZeroPossibleMoves = 0

        MainFrm.focus_kader.Visible = False
        MainFrm.focus_kader2.Visible = False

        'Target Cell prospecting
        Dim DestinationPawnNummer As Integer = (GetPawnInx(pb_sender))

        ' The distance in cells, for example from number 12 to 17 gives 5. This is later
        ' subtracted from RemainingScore.
        CellMoveCount = CellsCovered(PlayerSequence(CurrentPlayer).myColor, pb_source, pb_sender)

        'Source and destination are not identical. The move should be written away to make it undoable correctly

        'If the positions of where we move from and to differ, then process the move and write it to the history
        If pb_sender.Name <> pb_source.Name Then
            'Begin processing the move.
            'Make a new record (first time inits the array, after that index ++ and redim preserve)
            If MoveHistory Is Nothing Then
                MoveHistoryInx = 0
                ReDim MoveHistory(MoveHistoryInx)
            Else
                MoveHistoryInx += 1
                ReDim Preserve MoveHistory(MoveHistoryInx)
            End If
            'Write the standing info of the move
            MoveHistory(MoveHistoryInx).RecNum = MoveHistoryInx 'Current record is identical with current index number
            MoveHistory(MoveHistoryInx).PlayerInx = CurrentPlayer
            MoveHistory(MoveHistoryInx).MoveNumber = 0
            MoveHistory(MoveHistoryInx).PawnInx = MyPawnInx
            MoveHistory(MoveHistoryInx).Source = pb_source
            MoveHistory(MoveHistoryInx).Destination = pb_sender
            MoveHistory(MoveHistoryInx).KillCount = 0

            RollBackPossible = True

            If DestinationPawnNummer = -1 Then
                'Destination is empty
                MoveFromA2B(pb_source, pb_sender)
            Else
                'Destination is occupied: strike the pawn first
                StrikePawn(pb_sender)
                MoveFromA2B(pb_source, pb_sender)

            End If

            'The pawn has moved from cell 1 to cell 2.
            'Set the tag of Cell1 to "" and the tag of Cell2 to pawn.mybaselocation.name
            pb_source.Tag = ""
            pb_sender.Tag = Pawns(MyPawnInx).MyBaseLocation.Name
            Pawns(MyPawnInx).MyCurrentLocation.Tag = ""

            Application.DoEvents()

            ' Every counting function parses the cell number from this location's name, so it must
            ' point at the new cell.
            Pawns(MyPawnInx).MyCurrentLocation = pb_sender
            Pawns(MyPawnInx).MyCurrentLocation.Tag = Pawns(MyPawnInx).MyBaseLocation.Name

            'Change the move number and write it to the array
            Select Case PlayerSequence(CurrentPlayer).myColor
                Case "Silver"
                    SilverMoveCount += 1
                    MoveHistory(MoveHistoryInx).MoveNumber = SilverMoveCount

                    MainFrm.silver_moves.Text = "Move " & SilverMoveCount & " - " & Right(pb_source.Name, 2) & " to " & Right(pb_sender.Name, 2)
                Case "Gold"
                    GoldMoveCount += 1
                    MoveHistory(MoveHistoryInx).MoveNumber = GoldMoveCount

                    MainFrm.gold_moves.Text = "Move " & GoldMoveCount & " - " & Right(pb_source.Name, 2) & " to " & Right(pb_sender.Name, 2)
            End Select

            ' Chk4Win runs before the score bookkeeping. When it ends the game, RemainingScore and
            ' the stored score are left as they are, and no further cast or move is started.
            If Not Chk4Win() Then
                'Continue processing the back end
                MoveHistory(MoveHistoryInx).Score = CInt(MainFrm.lbl_score.Text)    'What number was thrown
                ' A cast of 6 and a move of 6 cells leaves 0, so the same player casts again. A
                ' move of 3 leaves 3, and a second move of 3 is searched for.
                RemainingScore -= CellMoveCount                 'What score remains to move with
                MoveHistory(MoveHistoryInx).RemainingScore = RemainingScore

                '--------------------------------------------------------------
                'Remaining score is stored from the first cast
                'and decreases by the number of Cells moved.
                'If score remains, look for a half score move; if none, switch players.
                '--------------------------------------------------------------

                If RemainingScore = 0 Then
                    '------------------------
                    'Possible returncodes are
                    '0                       Same player casts again
                    '------------------------

                    MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
                    MainFrm.move_options.Enabled = False
                    MainFrm.btn_cast.Enabled = True
                    MainFrm.btn_cast.Image = Graphics.pb_cast_enabled.Image
                    Waiting4Selection = False
                    DiceClickBeingProcessed = False    'Reset
                    RemainingScore = -1     'Reset

                    Select Case PlayerSequence(CurrentPlayer).MyTypeOfPlayer
                        Case HumanOpponent
                            Info("Same player shoots again, " & PlayerSequence(CurrentPlayer).myAlias & " please cast the sticks.")
                        Case ComputerOpponent
                            Info("Same player shoots again " & PlayerSequence(CurrentPlayer).myAlias & " casts the sticks.")
                            ' The computer's next cast starts from within this call, before this
                            ' sub returns.
                            MainFrm.btn_cast_Click(Nothing, Nothing)

                    End Select

                    Exit Sub
                Else
                    'Try to find a half score move instead. If found, do it. Else, switch players
                    GetHalfScorePossibilities()
                    If IsNothing(PossibleMoves) Then
                        ' This box also blocks when the current player is the computer.
                        MsgBox("Second move not available, switching players.")
                        SwapPlayers()
                    Else

                        Select Case PlayerSequence(CurrentPlayer).MyTypeOfPlayer
                            Case HumanOpponent
                                Info(PlayerSequence(CurrentPlayer).myAlias & " make your second move.")
                            Case ComputerOpponent
                                Info(PlayerSequence(CurrentPlayer).myAlias & " makes a second move.")
                                ComputerDoBestMove()
                        End Select

                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The number of cells from Source to Destination on the route of Color, from the cell numbers
    ''' in their names; -1 for any other colour.
    ''' </summary>
    Function CellsCovered(Color As String, Source As PictureBox, Destination As PictureBox) As Integer
        Select Case Color
            Case "Gold"
                Return CInt(Right(Destination.Name, 2)) - CInt(Right(Source.Name, 2))
            Case "Silver"
                Return CInt(Mid(Destination.Name, 4, 2)) - CInt(Mid(Source.Name, 4, 2))
        End Select
        Return -1
    End Function

    ''' <summary>
    ''' Resets both move counters and labels, then replays every record of MoveHistory. Later
    ''' records overwrite earlier ones, so each colour shows the number and squares of its own
    ''' latest move, also when one side moved several times in a row.
    ''' </summary>
    Sub RebuildMoveCounts()
        SilverMoveCount = 0
        GoldMoveCount = 0
        MainFrm.silver_moves.Text = ""
        MainFrm.gold_moves.Text = ""
        If MoveHistory Is Nothing Then Exit Sub
        For Each Move As MoveHistoryRecord In MoveHistory
            Select Case PlayerSequence(Move.PlayerInx).myColor
                Case "Silver"
                    SilverMoveCount = Move.MoveNumber
                    MainFrm.silver_moves.Text = "Move " & SilverMoveCount & " - " & Right(Move.Source.Name, 2) & " to " & Right(Move.Destination.Name, 2)
                Case "Gold"
                    GoldMoveCount = Move.MoveNumber
                    MainFrm.gold_moves.Text = "Move " & GoldMoveCount & " - " & Right(Move.Source.Name, 2) & " to " & Right(Move.Destination.Name, 2)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Finds the highest home cell that is vacant or held by the opponent, skipping untagged cells.
    ''' The destination is ideal when it lies 1, 2, 4, 6, 8 or 12 below that cell. With free cell 44
    ''' the ideal destinations are 43, 42, 40, 38, 36 and 32.
    ''' </summary>
    Function CellIsIdeal(ByRef BestemmingNummer As Integer) As Boolean
        'Functie neemt een getal welke het bestemmingsnummer is.
        'Functie zoekt de hoogste vrije cel in het thuisgebied (48 tot 37) en kijkt of de bestemming
        'een, twee, vier, zes, acht of twaalf velden onder die cel ligt

        Dim MyColor As String = PlayerSequence(CurrentPlayer).myColor
        Dim Result As Boolean = False
        Dim FirstFreeCell As PictureBox = Nothing
        Dim FreeCellNumber As Integer = -1

        'Get the first open Cell
        For TestNummer = 48 To 37 Step -1

            'Look at the Cell population
            Select Case MyColor
                Case "Gold"
                    FirstFreeCell = GetGoldDestination(TestNummer)
                Case "Silver"
                    FirstFreeCell = GetSilverDestination(TestNummer)
            End Select

            If FirstFreeCell.Tag Is Nothing Then
                'Not initialised yet, continue
            Else
                'Initialise test passed. Now test it.
                If FirstFreeCell.Tag = "" Then
                    'Vacant, back out
                    FreeCellNumber = TestNummer
                    Exit For
                Else
                    'Occupied. Mine or others?
                    GetPawnInx(FirstFreeCell)

                    If CellPopulationColor = MyColor Then
                        'Mine, continue - do nothing
                    Else
                        'Others, back out
                        FreeCellNumber = TestNummer
                        Exit For
                    End If
                End If
            End If
        Next

        'Reset
        FirstFreeCell = Nothing

        'check the distance between the destination and the free cell:
        If FreeCellNumber <> -1 Then
            ' When no free home cell exists, FreeCellNumber stays -1 and no destination is ideal.
            If BestemmingNummer + 1 = FreeCellNumber Then
                Result = True
            ElseIf BestemmingNummer + 2 = FreeCellNumber Then
                Result = True
            ElseIf BestemmingNummer + 4 = FreeCellNumber Then
                Result = True
            ElseIf BestemmingNummer + 6 = FreeCellNumber Then
                Result = True
            ElseIf BestemmingNummer + 8 = FreeCellNumber Then
                Result = True
            ElseIf BestemmingNummer + 12 = FreeCellNumber Then
                Result = True
            End If
        End If
        CellIsIdeal = Result
    End Function

    Sub DoBoardDragEnter(ByRef sender As Object, ByRef e As DragEventArgs, pb As PictureBox)
        Dim MyPic = CType(sender, PictureBox)
        ' Copy matches the only effect DoBoardMouseMove offers to DoDragDrop. A different effect
        ' would refuse the drop.
        e.Effect = DragDropEffects.Copy
    End Sub

    Sub StrikePawn(ByRef Veld As PictureBox, Optional Tekst As String = "")
        'Deze routine neemt het stuk op Veld en plaatst het in de WasteBin

        Dim KillingField = Veld
        Dim WasteBin As PictureBox = MainFrm.WasteBin

        'Haal de index van het stuk op dit veld op
        Dim MyPawnInx = GetPawnInx(KillingField)

        Try
            'Debug info - error detection begin
            If MyPawnInx = -1 Then
                MsgBox("Sub StrikePawn asked to strike empty field " & Veld.Name & ". Cannot comply, exiting sub.", MsgBoxStyle.Exclamation)
                Exit Sub
            End If

            If KilledPawns Is Nothing Then
                'First time. KilledPawnInx is 0 and init from nothing
                KilledPawnInx = 0
                ReDim KilledPawns(KilledPawnInx)
            Else
                'Some times already struck. Redim by adding one and preserve the data
                KilledPawnInx = KilledPawns.Length
                ReDim Preserve KilledPawns(KilledPawnInx)
            End If

            ' MoveInx ties the kill to the move record created just before, so the move and its
            ' strike belong together.
            KilledPawns(KilledPawnInx).MoveInx = MoveHistoryInx
            KilledPawns(KilledPawnInx).PawnInx = MyPawnInx
            KilledPawns(KilledPawnInx).KillingField = KillingField

            'Increase KillCount on current move
            MoveHistory(MoveHistoryInx).KillCount += 1

            'Show the ghost on the Veld where the pawn is struck
            WasteBin = MainFrm.WasteBin
            ' The ghost is reparented onto the struck cell at 0,0 so it covers that cell. DoEvents
            ' paints it before the 500 ms sleep, which blocks the UI thread.
            Graphics.pb_ghost.Parent = Veld
            Graphics.pb_ghost.Location = New Point(0, 0)
            Graphics.pb_ghost.Visible = True
            Graphics.pb_ghost.BringToFront()
            Application.DoEvents()
            System.Threading.Thread.Sleep(500)
            Graphics.pb_ghost.Visible = False

            KillingField.BringToFront()
            KillingField.Image = Nothing
            KillingField.Tag = ""
            Pawns(MyPawnInx).MyCurrentLocation.Tag = ""
            Application.DoEvents()
            ' The counting functions skip pawns located in the WasteBin, so a struck pawn is out
            ' of play from here on.
            Pawns(MyPawnInx).MyCurrentLocation = WasteBin

        Catch ex As Exception
            If Debugrun = True Then WriteLog("------ERROR DUMP------")
            If Debugrun = True Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun = True Then WriteLog(ex.Message)
            If Debugrun = True Then WriteLog(ex.StackTrace)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Message)
            If Debugrun = True AndAlso ex.InnerException IsNot Nothing Then WriteLog(ex.InnerException.Source)
            If Debugrun = True Then WriteLog("----------------------")

            MsgBox("[StrikePawn] Error: " & ex.Message)
        End Try
    End Sub

    Sub DoBoardMouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Dim pb As PictureBox = sender

        'Look for the Pawn on the board
        Dim pawnInx As Integer = GetPawnInx(pb)

        Dim MyBlueFocus = MainFrm.focus_kader
        Dim MyYellowFocus = MainFrm.focus_kader2

        If e.Button = MouseButtons.Left And pawnInx >= 0 Then

            Select Case GameStage
                Case Is <> "Idle"
                    'Set all cells to not allow drop. Otherwise dropping gives the error:
                    '"Drop target is a descendant of the drag source"
                    DisAllowDropOnAll()

                    'Only move pawns of my color that can move, while a cast waits to be spent
                    If Pawns(pawnInx).MyColor = PlayerSequence(CurrentPlayer).myColor And Pawns(pawnInx).CanMove = True And Waiting4Selection Then
                        MouseIsDown = True
                        ' A drop back on the source cell is accepted, and DoBoardDragDrop records
                        ' nothing because the names match.
                        pb.AllowDrop = True

                        'Destination1: destination for the full score move (shown in blue)
                        'Destination2: destination for the half score move (shown in yellow)
                        If Pawns(pawnInx).Destination1 IsNot Nothing Then
                            'Enable blue cell for movement
                            Pawns(pawnInx).Destination1.AllowDrop = True
                            MyBlueFocus.Parent = Pawns(pawnInx).Destination1
                            MyBlueFocus.Location = New Point(0, 0)
                            MyBlueFocus.BringToFront()
                            MyBlueFocus.Visible = True
                        End If

                        If Pawns(pawnInx).Destination2 IsNot Nothing Then
                            'Half score move is only possible if the destination is not occupied by an own pawn
                            GetPawnInx(Pawns(pawnInx).Destination2)

                            ' A half-score destination held by an own pawn gets a tooltip and no
                            ' drop target.
                            If CellPopulationColor = PlayerSequence(CurrentPlayer).myColor Then
                                'Own pawn on the destination; it has to move first
                                MainFrm.ToolTip.SetToolTip(Pawns(pawnInx).MyCurrentLocation, "This piece can move " & (CInt(MainFrm.lbl_score.Text) / 2) & " place(s) if your piece on the destination moves first.")
                            Else
                                'Enable yellow cell for movement
                                Pawns(pawnInx).Destination2.AllowDrop = True
                                MyYellowFocus.Parent = Pawns(pawnInx).Destination2
                                MyYellowFocus.Location = New Point(0, 0)
                                MyYellowFocus.BringToFront()
                                MyYellowFocus.Visible = True
                            End If
                        End If
                    End If

                    Application.DoEvents()

            End Select

        ElseIf e.Button = MouseButtons.Right Then

            Dim s As String = ""
            If pawnInx = -1 Then
                'Empty cell
                s = "Empty Cell:" & vbCrLf
                s &= "Location Clicked :" & pb.Name & vbCrLf
                s &= "Allow DragDrop : " & pb.AllowDrop & vbCrLf
                MsgBox(s, MsgBoxStyle.Information, "Game says")

            Else
                'Occupied cell
                s = "Cell:" & vbCrLf
                s &= "Location Clicked :" & pb.Name & vbCrLf
                s &= "My Current Location :" & Pawns(pawnInx).MyCurrentLocation.Name & vbCrLf
                s &= "My Array Index :" & pawnInx.ToString & vbCrLf
                s &= "Color :" & Pawns(pawnInx).MyColor & vbCrLf
                s &= "Allow DragDrop : " & pb.AllowDrop & vbCrLf
                s &= "Tag : " & pb.Tag & vbCrLf
                s &= "Can Move: " & Pawns(pawnInx).CanMove & vbCrLf
                If Pawns(pawnInx).Destination1 Is Nothing Then
                    s &= "Destination FullScore : none" & vbCrLf
                Else
                    s &= "Destination FullScore : " & Pawns(pawnInx).Destination1.Name & vbCrLf
                End If
                If Pawns(pawnInx).Destination2 Is Nothing Then
                    s &= "Destination HalfScore : none" & vbCrLf
                Else
                    s &= "Destination HalfScore : " & Pawns(pawnInx).Destination2.Name & vbCrLf
                End If

                MsgBox(s, MsgBoxStyle.Information, "Game says")
            End If

        End If
    End Sub

    Sub DoBoardMouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If MouseIsDown = True Then
            Dim pb = CType(sender, PictureBox)

            'Only start dragging from an occupied cell

            If IsNothing(pb.Tag) = True Then
                MouseIsDown = False
                Exit Sub
            ElseIf pb.Tag = "" Then
                MouseIsDown = False
                Exit Sub
            End If

            If e.Button = MouseButtons.Left And MouseIsDown = True Then
                ' sender, effect
                sender.DoDragDrop(sender, DragDropEffects.Copy)
            End If
            MouseIsDown = False
        End If
    End Sub

    Sub DoBoardMouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' Releasing the button without dragging hides both highlights.
        MouseIsDown = False
        MainFrm.focus_kader.Visible = False
        MainFrm.focus_kader2.Visible = False
    End Sub

    Sub MoveFromA2B(ByRef Bron As PictureBox, ByRef Bestemming As PictureBox)
        'Animates the pawn moving from Bron to Bestemming

        'Debug info
        If Debugrun = True Then
            WriteLog("[MoveFromA2B] start")
        End If

        ' Cell Locations are used as form coordinates. That holds only while the cells sit
        ' directly on MainFrm.
        Dim TempPawn As PictureBox = MainFrm.pb_temp
        TempPawn.Image = Bron.Image
        TempPawn.Parent = MainFrm
        TempPawn.Location = Bron.Location

        Application.DoEvents()
        TempPawn.Visible = True

        'SNELHEID:

        Dim xx As Single
        Dim yy As Single
        Dim uu As Single 'richtingsfactor

        Dim rr As Long ' stapgrootte

        Dim TempDelay As Integer = 5
        Dim TempSleepSpeed As Integer = 25

        TempPawn.BringToFront()

        'clear source cell.
        Bron.Image = Nothing
        ' The source is cleared before the flight, so it shows empty while the temporary image
        ' moves.
        Bron.Tag = ""

        Dim StartX As Long = TempPawn.Location.X
        Dim StartY As Long = TempPawn.Location.Y
        Dim StopX As Long = Bestemming.Location.X
        Dim StopY As Long = Bestemming.Location.Y
        StartX = TempPawn.Location.X
        StartY = TempPawn.Location.Y
        StopX = Bestemming.Location.X
        StopY = Bestemming.Location.Y

        ' Horizontal moves go in 10 px steps with a 5 ms delay. Other moves use 25 ms per 10 px
        ' step vertically.
        If StartY = StopY Then
            'Horizontal movement
            uu = 1   'm_Slope
            If StopX > StartX Then
                rr = 10
            Else
                rr = -10
            End If

            yy = StartY
            For xx = StartX To StopX Step rr * uu

                TempPawn.Location = New Point(xx, yy)
                Application.DoEvents()
                System.Threading.Thread.Sleep(TempDelay)
                TempPawn.BringToFront()

            Next
            ' The steps of 10 need not hit StopX exactly, so the position is snapped to the
            ' destination.
            TempPawn.Left = Bestemming.Left
        Else
            If StopY > StartY Then
                rr = 10
            Else
                rr = -10
            End If

            ' Horizontal pixels per vertical pixel. From 100,200 to 160,260 this is 60 / 60 = 1,
            ' so x advances 10 for every 10 in y.
            uu = (StopX - StartX) / Math.Abs(StartY - StopY)   'm_Slope

            xx = StartX
            For yy = StartY To StopY Step rr
                ' x advances before the first frame is drawn, so the first frame is already
                ' offset.
                xx += (uu * Math.Abs(rr))
                TempPawn.Location = New Point(xx, yy)
                Application.DoEvents()
                System.Threading.Thread.Sleep(TempSleepSpeed)
                TempPawn.BringToFront()

            Next
            TempPawn.Left = Bestemming.Left
            TempPawn.Top = Bestemming.Top
        End If
        TempPawn.BringToFront()
        Bestemming.BringToFront()

        ' The destination takes the image only after the flight, and the temporary box is hidden
        ' and parked at 0,0 for the next move.
        Bestemming.Image = TempPawn.Image
        TempPawn.Visible = False
        TempPawn.Location = New Point(0, 0)

        If Debugrun = True Then
            WriteLog("[MoveFromA2B] einde")
        End If
    End Sub

    Sub LeegInfo()
        'Info opschonen in de lbl_Status
        MainFrm.lbl_status.Items("status").Text = ""

        ' DoEvents repaints the cleared status text right away.
        Application.DoEvents()
    End Sub

    '-------------------
    'Voer in een parameter Bericht de status in van het moment
    '-------------------
    Sub Info(Bericht As String)
        'Bericht tonen in de lbl_Status
        MainFrm.lbl_status.Items("status").Text = Bericht
        ' DoEvents repaints the status text right away during long synchronous work.
        Application.DoEvents()
    End Sub


    Sub DisAllowDropOnAll()
        'Zet AllowDrop uit voor alle pictureboxes van de cellen op het formulier
        Dim pcBx As PictureBox

        ' Only direct children of MainFrm whose names start with c_ are changed.
        For Each pcBx In MainFrm.Controls.OfType(Of PictureBox)()
            If Left(pcBx.Name, 2) = "c_" Then
                pcBx.AllowDrop = False
            End If
        Next

    End Sub

    Function GetErrorLineNumber(ByRef ex As Exception) As String
        Dim trace As New StackTrace(True)
        trace = New StackTrace(ex, True)
        ' Frame 0 of the exception's own trace. The line number reads 0 when no debug symbols are
        ' present.
        GetErrorLineNumber = "Error at Line: " & trace.GetFrame(0).GetFileLineNumber().ToString()
    End Function

    Sub WriteLog(Msg As String)
        Try
            If System.IO.Directory.Exists(LogDir) = False Then
                System.IO.Directory.CreateDirectory(LogDir)
            End If

            ' The file is opened and closed for every line, so each written line survives a later
            ' crash. Failures show a box instead of throwing.
            Using sw As System.IO.StreamWriter = System.IO.File.AppendText(DebugLogFile)
                sw.Write(Msg & vbCrLf)
                sw.Flush()
            End Using

        Catch ex As Exception
            MsgBox("[WriteLog] error: " & ex.Message)
        End Try
    End Sub

    Public Function CompactString(ByVal MyString As String, ByVal Width As Integer, ByVal Font As Font, ByVal FormatFlags As TextFormatFlags) As String

        ' ModifyString writes the shortened text into the string passed in, so a separate copy is
        ' measured to leave the caller's string untouched.
        Dim strReturn As String = String.Copy(MyString)

        TextRenderer.MeasureText(strReturn, Font, New Size(Width, 0), FormatFlags Or TextFormatFlags.ModifyString)

        Return strReturn

    End Function
End Module
