' Holds the shared state of a two-side board game with 24 pawns (Gold and Silver) and the routines
' that prepare and reset it on the main form. SetUpNewGame calls ResetBoard, which clears flags,
' history and every board cell and then calls InitPawns to put each pawn back on its base cell.
' Board cells are PictureBoxes whose names carry both sides' field numbers, as in c_s01_g37.
' GetPawnInx, GetGoldDestination and GetSilverDestination find pawns and cells by matching those
' names. Other code reads and writes the public fields directly, so their values carry across
' calls.
Imports System.Data.SQLite
Module Init

    Public Debugrun As Boolean = False
    Public LogDir As String = ""
    Public DebugLogFile As String = ""
    Public UserBreaksOffGame As Boolean = False
    Public MouseIsDown As Boolean = False
    Public CellPopulationColor As String = "" ''bijgehouden in Init module GetPawnInx function
    Public ZeroCount As Integer = 0
    ''' <summary>
    ''' One entry per side, indexed by the Player enum; SetUpNewGame reads the entry at
    ''' CurrentPlayer to pick the icon, the prompt and whether to cast automatically.
    ''' </summary>
    Public Structure PlayerSequenceRecord
        Dim myAlias As String
        Dim MyTypeOfPlayer As String '' mens of computer
        Dim myColor As String '' Gold of Silver
    End Structure
    Public PlayerSequence(1) As PlayerSequenceRecord
    ''' <summary>
    ''' Index of each side in PlayerSequence, in the order Initplayers fills it.
    ''' </summary>
    Public Enum Player
        Gold = 0
        Silver = 1
    End Enum
    Public Const HumanOpponent = "Human Opponent"
    Public Const ComputerOpponent = "Computer Opponent"
    ''' <summary>
    ''' Location fields hold the board PictureBoxes themselves; GetPawnInx matches MyCurrentLocation
    ''' by Name, so if two pawns shared a cell the lower index would be reported.
    ''' </summary>
    Public Structure Pawnrecord
        Dim MyColor As String
        Dim MyBaseLocation As PictureBox
        Dim MyCurrentLocation As PictureBox
        Dim CanMove As Boolean
        Dim Destination1 As PictureBox
        Dim Destination2 As PictureBox
    End Structure
    Public Pawns(23) As Pawnrecord ''0-11 Gold; 12-23 Silver
    ''' <summary>
    ''' Plain strings: SetUpNewGame sets "Running" and StopCurrentGame sets "Idle", so any
    ''' comparison must use that exact spelling.
    ''' </summary>
    Public GameStage As String = "Idle" '' "Running"
    Public CurrentPlayer As Integer = 0
    Public RemainingScore As Integer = 0
    Public DiceClickBeingProcessed As Boolean = False '' to prevent runonsentence
    Public Waiting4Selection As Boolean = False '' to prevent cast dice or move pawn before new game
    Public MaxLogrecords2Store = 200
    Public Structure KilledPawnsRecord
        Dim RecNum As Integer
        Dim MoveInx As Integer
        Dim PawnInx As Integer
        Dim KillingField As PictureBox
    End Structure
    ''' <summary>
    ''' ResetBoard sets KilledPawns and MoveHistory to Nothing, so code that appends to them has to
    ''' cope with an unallocated array.
    ''' </summary>
    Public KilledPawns() As KilledPawnsRecord

    Public Structure MoveHistoryRecord
        Dim RecNum As Integer
        Dim PlayerInx As Integer
        Dim MoveNumber As Integer
        Dim PawnInx As Integer ' 0 - 23     
        Dim Source As PictureBox
        Dim Destination As PictureBox
        Dim KillCount As Integer
        Dim Score As Integer
        Dim RemainingScore As Integer
    End Structure
    Public MoveHistory() As MoveHistoryRecord
    ''' <summary>
    ''' ResetBoard sets this to -1, meaning no move has been recorded yet.
    ''' </summary>
    Public MoveHistoryInx As Integer
    Public KilledPawnInx As Integer
    '' zolang niet gespeeld kan zet nemen niet worden teruggenomen
    '' na diceklick de eerste zet wordt gemaakt vanuit 1 van de pionnen
    Public SaveGameArray(0) As SavegamesRecord
    Public PlayItAgainSam As Boolean = False
    Public CancelWasPressed As Boolean
    Public VrijgekomenIndienMoved() As PictureBox = Nothing
    Public Rule8 As Boolean = False
    Public FirstMoveMade As Boolean = False
    Public RollBackPossible As Boolean = False
    Public GoldMoveCount As Integer = 0
    Public SilverMoveCount As Integer = 0
    Public FormIsStartingUp As Boolean = False
    Public MoveIndex As Integer = -1

    ''' <summary>
    ''' Asks for confirmation. On Yes it sets UserBreaksOffGame so processes waiting on user input
    ''' can stop, and it greys out the cast, move, undo, yield and draw controls; otherwise it only
    ''' shows the current status text again.
    ''' </summary>
    Public Sub StopCurrentGame()
        Dim Stopgame As MsgBoxResult
        ' OkCancel (1) plus AbortRetryIgnore (2) adds up to 3, the YesNoCancel style, so the box
        ' shows Yes, No and Cancel; Question (32) makes the total 35. Only Yes or Ok ends the
        ' game, while No and Cancel both continue it.
        Stopgame = MsgBox("Really break off current Game?", MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "User abort...")
        If Stopgame = MsgBoxResult.Ok OrElse Stopgame = MsgBoxResult.Yes Then
            '' make sure the game loop will stop
            UserBreaksOffGame = True '' to prevent continuation after the runonstatement and other processes waiting on user input 
            GameStage = "Idle"
            Info("Game Idle, User has ended this Game")
            GameStage = "Idle"
            With MainFrm
                .btn_cast.Image = Graphics.pb_cast_disabled.Image
                .move_options.Enabled = False
                .move_options.Image = Graphics.pb_moves_disabled.Image
                '' End of Game actions
                .btn_cast.Enabled = False
                .btn_cast.Image = Graphics.pb_cast_disabled.Image
                .undo.Image = Graphics.pb_rollback_inactive.Image
                .yield.Image = Graphics.pb_yield_inactive.Image
                .draw.Image = Graphics.pb_draw_inactive.Image
                ' DoEvents lets the form repaint the new images before the StopGame control itself
                ' is disabled.
                Application.DoEvents()
                .StopGame.Enabled = False
            End With
        Else
            ' Reuses the text already in the status item named "status" and passes it to Info with
            ' a prefix.
            Dim msg As String = MainFrm.lbl_status.Items("status").Text
            Info("Game continues. " & msg)
        End If
    End Sub

    ''' <summary>
    ''' Untyped fields, so the Add calls bind late. Each side's field number 1-48 maps to a letter,
    ''' and both maps give the same letter for the same cell: Silver 1 and Gold 37 are both "A",
    ''' matching cell c_s01_g37.
    ''' </summary>
    Public SilverVelden = New Dictionary(Of Integer, String)
    Public GoldVelden = New Dictionary(Of Integer, String) '' 48 destinations 

    ''' <summary>
    ''' Silver 1-24 map to "A"-"X", 25-36 to "m"-"x" and 37-48 to "a"-"l". Dictionary.Add throws on
    ''' a repeated key, so a second call fails at key 1.
    ''' </summary>
    Public Sub InitSilverVelden()
        SilverVelden.add(1, "A")
        SilverVelden.add(2, "B")
        SilverVelden.add(3, "C")
        SilverVelden.add(4, "D")
        SilverVelden.add(5, "E")
        SilverVelden.add(6, "F")
        SilverVelden.add(7, "G")
        SilverVelden.add(8, "H")
        SilverVelden.add(9, "I")
        SilverVelden.add(10, "J")
        SilverVelden.add(11, "K")
        SilverVelden.add(12, "L")
        SilverVelden.add(13, "M")
        SilverVelden.add(14, "N")
        SilverVelden.add(15, "O")
        SilverVelden.add(16, "P")
        SilverVelden.add(17, "Q")
        SilverVelden.add(18, "R")
        SilverVelden.add(19, "S")
        SilverVelden.add(20, "T")
        SilverVelden.add(21, "U")
        SilverVelden.add(22, "V")
        SilverVelden.add(23, "W")
        SilverVelden.add(24, "X")
        SilverVelden.add(25, "m")
        SilverVelden.add(26, "n")
        SilverVelden.add(27, "o")
        SilverVelden.add(28, "p")
        SilverVelden.add(29, "q")
        SilverVelden.add(30, "r")
        SilverVelden.add(31, "s")
        SilverVelden.add(32, "t")
        SilverVelden.add(33, "u")
        SilverVelden.add(34, "v")
        SilverVelden.add(35, "w")
        SilverVelden.add(36, "x")
        SilverVelden.add(37, "a")
        SilverVelden.add(38, "b")
        SilverVelden.add(39, "c")
        SilverVelden.add(40, "d")
        SilverVelden.add(41, "e")
        SilverVelden.add(42, "f")
        SilverVelden.add(43, "g")
        SilverVelden.add(44, "h")
        SilverVelden.add(45, "i")
        SilverVelden.add(46, "j")
        SilverVelden.add(47, "k")
        SilverVelden.add(48, "l")

    End Sub
    ''' <summary>
    ''' Mirrors InitSilverVelden with the letter case swapped: Gold 1-24 give "a"-"x", 25-36 give
    ''' "M"-"X" and 37-48 give "A"-"L". For example, Gold 13 and Silver 25 are both "m". The same
    ''' once-only rule applies.
    ''' </summary>
    Public Sub InitGoldVelden()
        GoldVelden.add(1, "a")
        GoldVelden.add(2, "b")
        GoldVelden.add(3, "c")
        GoldVelden.add(4, "d")
        GoldVelden.add(5, "e")
        GoldVelden.add(6, "f")
        GoldVelden.add(7, "g")
        GoldVelden.add(8, "h")
        GoldVelden.add(9, "i")
        GoldVelden.add(10, "j")
        GoldVelden.add(11, "k")
        GoldVelden.add(12, "l")
        GoldVelden.add(13, "m")
        GoldVelden.add(14, "n")
        GoldVelden.add(15, "o")
        GoldVelden.add(16, "p")
        GoldVelden.add(17, "q")
        GoldVelden.add(18, "r")
        GoldVelden.add(19, "s")
        GoldVelden.add(20, "t")
        GoldVelden.add(21, "u")
        GoldVelden.add(22, "v")
        GoldVelden.add(23, "w")
        GoldVelden.add(24, "x")
        GoldVelden.add(25, "M")
        GoldVelden.add(26, "N")
        GoldVelden.add(27, "O")
        GoldVelden.add(28, "P")
        GoldVelden.add(29, "Q")
        GoldVelden.add(30, "R")
        GoldVelden.add(31, "S")
        GoldVelden.add(32, "T")
        GoldVelden.add(33, "U")
        GoldVelden.add(34, "V")
        GoldVelden.add(35, "W")
        GoldVelden.add(36, "X")
        GoldVelden.add(37, "A")
        GoldVelden.add(38, "B")
        GoldVelden.add(39, "C")
        GoldVelden.add(40, "D")
        GoldVelden.add(41, "E")
        GoldVelden.add(42, "F")
        GoldVelden.add(43, "G")
        GoldVelden.add(44, "H")
        GoldVelden.add(45, "I")
        GoldVelden.add(46, "J")
        GoldVelden.add(47, "K")
        GoldVelden.add(48, "L")

    End Sub

    ''' <summary>
    ''' Both sides start as HumanOpponent. SetUpNewGame casts automatically only for a side whose
    ''' MyTypeOfPlayer is ComputerOpponent, so that value has to be changed after this call for
    ''' computer play.
    ''' </summary>
    Public Sub Initplayers()
        PlayerSequence(Player.Gold).myAlias = "Gold"
        PlayerSequence(Player.Gold).MyTypeOfPlayer = HumanOpponent
        PlayerSequence(Player.Gold).myColor = "Gold"
        PlayerSequence(Player.Silver).myAlias = "Silver"
        PlayerSequence(Player.Silver).MyTypeOfPlayer = HumanOpponent
        PlayerSequence(Player.Silver).myColor = "Silver"
    End Sub

    ''' <summary>
    ''' Clearing the cells must come before InitPawns; otherwise the loop would wipe the pawn images
    ''' InitPawns has just placed.
    ''' </summary>
    Public Sub ResetBoard()

        '' hide crown
        MainFrm.crown.Visible = False
        '' hide focus
        MainFrm.focus_kader.Visible = False
        '' reset game stage
        Waiting4Selection = False
        '' reset layoutscript clklk process
        DiceClickBeingProcessed = False
        '' disable drop on all cells just in case it was enabled and User clicked on CANCEL button
        DisAllowDropOnAll()
        SilverMoveCount = 0 '' reset global variable
        GoldMoveCount = 0
        MainFrm.gold_moves.Text = ""
        MainFrm.silver_moves.Text = ""
        ' Yield and draw are shown active here; StopCurrentGame switches them to their inactive
        ' images.
        MainFrm.yield.Image = Graphics.pb_yield_active.Image
        MainFrm.draw.Image = Graphics.pb_draw_active.Image
        MainFrm.move_options.Enabled = False
        MainFrm.move_options.Image = Graphics.pb_moves_disabled.Image
        FirstMoveMade = False '' disable undo/back until a move is made
        If MoveHistory IsNot Nothing Then MoveHistory = Nothing
        KilledPawns = Nothing
        ' No score to spend until the first cast.
        RemainingScore = -1
        RollBackPossible = False
        MoveHistoryInx = -1
        ''  remove all pawns in c_[fieldname] picture boxes
        For Each mypb As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            If Left(mypb.Name, 2) = "c_" Then
                mypb.Image = Nothing
                mypb.Tag = ""
            End If
        Next
        '' re-initialize all pawns 
        InitPawns()
    End Sub

    ''' <summary>
    ''' Blanks the tooltip of every c_ cell, using the same name filter as ResetBoard; images and
    ''' Tags are left unchanged.
    ''' </summary>
    Public Sub ClearFieldInfo()
        For Each mypb As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            If Left(mypb.Name, 2) = "c_" Then
                '' gebruik het tooltip object
                MainFrm.ToolTip.SetToolTip(mypb, "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Starts a game for the side already stored in CurrentPlayer; it does not choose who begins.
    ''' After ResetBoard it shows that side's icon, enables the controls and marks the stage
    ''' Running.
    ''' </summary>
    Public Sub SetUpNewGame()
        '' reset field and pawns
        ResetBoard()
        '' set current color pawn icon which starts first
        Select Case PlayerSequence(CurrentPlayer).myColor
            Case "Silver"
                MainFrm.pctCurrPlayer.Image = Graphics.pb_silver.Image
            Case "Gold"
                MainFrm.pctCurrPlayer.Image = Graphics.pb_gold.Image
        End Select
        Info("Game on, " & PlayerSequence(CurrentPlayer).myAlias & " please cast the sticks.")
        ' Reset before the automatic cast below, so a game ended earlier through StopCurrentGame
        ' does not leave the stop flag set for the new one.
        UserBreaksOffGame = False
        MainFrm.StopGame.Enabled = True
        ' A finished game leaves Undo disabled.
        MainFrm.undo.Enabled = True
        MainFrm.btn_cast.Enabled = True
        MainFrm.btn_cast.Image = Graphics.pb_cast_enabled.Image
        GameStage = "Running"
        MainFrm.btn_cast.Select()
        ' A computer side begins by calling the cast button handler directly, with Nothing as
        ' sender and event args.
        If PlayerSequence(CurrentPlayer).MyTypeOfPlayer = ComputerOpponent Then
            MainFrm.btn_cast_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Places Gold pawns 0-11 on c_s37_g01 to c_s48_g12 and Silver pawns 12-23 on c_s01_g37 to
    ''' c_s12_g48, so each side starts on its own fields 1-12. All 24 of these cells must exist on
    ''' MainFrm, because a missing name makes TryCast return Nothing and the Tag assignment then
    ''' fails.
    ''' </summary>
    Public Sub InitPawns()
        Dim LastPb As PictureBox = Nothing
        For i = 0 To 11
            ' "+" binds tighter than "&", so the Gold number is i+1 before padding. For i=0 the
            ' name is "c_s37_g01"; for i=9, "0" & 10 gives "010", which is trimmed to "10", giving
            ' "c_s46_g10".
            LastPb = TryCast(MainFrm.Controls("c_s" + (i + 1 + 36).ToString + "_g" & Right("0" & i + (1).ToString, 2)), PictureBox)
            Pawns(i).MyColor = "Gold"
            Pawns(i).MyBaseLocation = LastPb
            Pawns(i).MyCurrentLocation = LastPb
            ' While a pawn sits on a cell, its Tag holds the cell's own name; ResetBoard sets it
            ' back to "".
            LastPb.Tag = LastPb.Name
            LastPb.Image = Graphics.pb_gold.Image
            Pawns(i).CanMove = False
            Pawns(i).Destination1 = Nothing
            Pawns(i).Destination2 = Nothing
        Next
        For i = 12 To 23
            ' Silver pawn i uses Silver number i-11, padded, and Gold number i+25: i=12 gives
            ' "c_s01_g37" and i=23 gives "c_s12_g48".
            LastPb = TryCast(MainFrm.Controls("c_s" + Right("0" & (i - 11).ToString, 2) + "_g" & (i - 11 + 36).ToString), PictureBox)
            Pawns(i).MyColor = "Silver"
            Pawns(i).MyBaseLocation = LastPb
            Pawns(i).MyCurrentLocation = LastPb
            LastPb.Tag = LastPb.Name
            LastPb.Image = Graphics.pb_silver.Image
            Pawns(i).CanMove = False
            Pawns(i).Destination1 = Nothing
            Pawns(i).Destination2 = Nothing
        Next
    End Sub
    ''' <summary>
    ''' Scans the pawns in index order and returns the first whose current cell has the same Name as
    ''' Pb, copying that pawn's colour into CellPopulationColor. An empty cell gives -1 and "none".
    ''' If Pb or a pawn location scanned before a match is Nothing, the exception is swallowed, the
    ''' result stays -1 with "none", and it is logged only when Debugrun is set.
    ''' </summary>
    Public Function GetPawnInx(ByRef Pb As PictureBox) As Integer
        '' given the sourcecell that you want to inspect does it contain a pawn and if so which one pass the found pawnnumber
        '' otherwise return -1; 
        GetPawnInx = -1
        Try
            ''  CellPopulationColor will be set to value of the respective pawn.color or "none" 
            CellPopulationColor = "none"
            For i = 0 To Pawns.Length - 1
                If Pawns(i).MyCurrentLocation.Name = Pb.Name Then
                    CellPopulationColor = Pawns(i).MyColor
                    GetPawnInx = i
                    Exit For
                End If
            Next
        Catch ex As Exception
            If Debugrun Then WriteLog("[GetPawnInx] error: " & ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Writes VB source text through WriteLog: five handlers (MouseUp, DragEnter, DragDrop,
    ''' MouseMove, MouseDown) for each c_ or home cell, each forwarding to the matching DoBoard
    ''' routine. It only produces text and attaches no handlers at run time.
    ''' </summary>
    Public Sub GenerateVeldenDefinitie()
        For Each mypb As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            If Left(mypb.Name, 2) = "c_" Or InStr(mypb.Name, "home") > 0 Then
                WriteLog("Private sub " & mypb.Name & "_MouseUp(sender As Object, e As MouseEventArgs) Handles " & mypb.Name & ".MouseUp")
                WriteLog("DoBoardMouseUp(sender, e)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & mypb.Name & "_DragEnter(sender As Object, e As DragEventArgs) Handles " & mypb.Name & ".DragEnter")
                WriteLog("Dim pb As PictureBox = sender")
                WriteLog("DoBoardDragEnter(sender, e, pb)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & mypb.Name & "_DragDrop(sender As Object, e As DragEventArgs) Handles " & mypb.Name & ".DragDrop")
                WriteLog("Dim pb_source As PictureBox = CType(e.Data.GetData(GetType(PictureBox)), PictureBox)")
                WriteLog("Dim pb_sender As PictureBox = sender")
                WriteLog("DoBoardDragDrop(sender, e, pb_source, pb_sender)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & mypb.Name & "_MouseMove(sender As Object, e As MouseEventArgs) Handles " & mypb.Name & ".MouseMove")
                WriteLog("DoBoardMouseMove(sender, e)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)

                WriteLog("Private sub " & mypb.Name & "_MouseDown(sender As Object, e As MouseEventArgs) Handles " & mypb.Name & ".MouseDown")
                WriteLog("DoBoardMouseDown(sender, e)")
                WriteLog("End Sub" & vbCrLf & vbCrLf)
            End If
        Next
    End Sub
    Public PossibleMoves() As PossibleMovesRecord
    Public Structure PossibleMovesRecord
        Dim PawnID As Integer
        Dim Source As PictureBox
        Dim SourceDescription As String
        Dim Destination As PictureBox
        Dim DestinationDescription As String
        Dim Profit As Integer
    End Structure

    Public AantalSubsequentZeroPossibleMoves As Integer = 0

    ''' <summary>
    ''' Finds a cell by the last three characters of its control name; Gold field 5 becomes "g05",
    ''' matching c_s41_g05. The first PictureBox in control order whose name ends that way wins, and
    ''' Nothing is returned when none does.
    ''' </summary>
    Public Function GetGoldDestination(ByVal BestemmingNummer As Integer) As PictureBox
        Dim myPb As PictureBox = Nothing
        Dim testValue As String = "g" & Right("0" & BestemmingNummer.ToString, 2)
        For Each pb As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            '' Right(pb.Name, 3) value such as "g16"
            If Right(pb.Name, 3) = testValue Then
                myPb = pb
                Exit For
            End If
        Next
        Return myPb
    End Function

    ''' <summary>
    ''' Same search keyed on the Silver number in the first five characters: 10 becomes "c_s10",
    ''' matching c_s10_g46. The first match wins, and Nothing is returned if there is none.
    ''' </summary>
    Public Function GetSilverDestination(ByVal BestemmingNummer As Integer) As PictureBox
        Dim myPb As PictureBox = Nothing
        Dim testValue As String = "c_s" & Right("0" & BestemmingNummer.ToString, 2)
        For Each pb As PictureBox In MainFrm.Controls.OfType(Of PictureBox)()
            '' Left(pb.Name, 5) value such as "c_s10"
            If Left(pb.Name, 5) = testValue Then
                myPb = pb
                Exit For
            End If
        Next
        Return myPb
    End Function

    ''' <summary>
    ''' Created when the module initialises but never opened in this module. The relative Tablan.db
    ''' path resolves against the process working directory.
    ''' </summary>
    Public Connect As New SQLiteConnection("Data Source=Tablan.db;version=3;")

End Module
