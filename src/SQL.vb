' Stores and reloads saved games in a SQLite database through the shared connection Connect, which
' most routines open only when they find it closed, so an open connection is reused across calls.
' GME_SEQ1_NEXTVAL hands out a new game ID, and the Write routines use that ID as the key of the
' Player, Pawns, MoveHistory, KilledPawns and SaveGames rows they insert from the shared arrays
' and MainFrm controls. The Get routines run queries built by the caller and fill the same shared
' arrays again, turning stored control names back into PictureBox controls found by name on
' MainFrm. Vul_lv lists saved games, and doRollBack and RemoveSaveGame delete them. Every routine
' except Get_Pawns catches its own errors and shows them in a message box, and some also write
' them to the log when Debugrun is set.
Imports System.Data.SQLite
Imports System.Security
Imports System.ComponentModel


Module SQL

    ''' <summary>
    ''' Fills the restore list, or the list lv given, with every saved game, newest ID first. The
    ''' restore list then selects the top row and copies its values into the detail fields and the
    ''' restore button.
    ''' </summary>
    Public Sub Vul_lv(Optional ByVal lv As ListView = Nothing)
        Dim SqlCmd As String
        Dim Gameid As String
        Dim Timestamp As String
        Dim TXT_INFO As String

        ' ID and TIMESTAMP are cast to text in the query so that GetString can read all three
        ' columns the same way. Ordering by ID descending puts the highest ID in row 0, and the
        ' code below copies row 0 into the restore fields.
        SqlCmd = "select cast(ID as text), cast(TIMESTAMP as text), DESCRIPTION" &
            " from SaveGames" &
            " order by id DESC"


        ' When no list is passed, the restore form's list is filled. Only in that case is the top
        ' row selected and copied into the form's fields afterwards.
        Dim ForRestore As Boolean = lv Is Nothing
        If ForRestore Then lv = Restoregame.lv
        Try
            ' Clearing first makes every call a full reload, so calling it again does not add the
            ' same games twice.
            lv.Items.Clear()
            ' The shared connection is opened only if closed, so a connection left open by an
            ' earlier routine is reused as it is.
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            With Connect.CreateCommand
                .CommandText = SqlCmd
                Dim reader As SQLiteDataReader = .ExecuteReader
                ' Each row becomes one item: the ID as item text, the timestamp as subitem 1 and
                ' the description as subitem 2. The restore fields below read the subitems by
                ' these same indices.
                Do While reader.Read

                    Dim lv_item As New ListViewItem
                    Gameid = reader.GetString(0)
                    Timestamp = reader.GetString(1)
                    TXT_INFO = reader.GetString(2)

                    lv_item.Text = Gameid
                    With lv_item
                        .SubItems.Add(Timestamp)
                        .SubItems.Add(TXT_INFO)
                    End With
                    lv.Items.Add(lv_item)
                Loop
                reader.Close()
                .Dispose()
            End With

            ' With no saved games the list stays empty, and the detail fields and restore button
            ' are left as they were.
            If ForRestore AndAlso lv.Items.Count >= 1 Then
                Dim TMPlvi As New ListViewItem
                With Restoregame.lv
                    .Items(0).Selected = True
                    TMPlvi = .Items(0)
                End With
                With Restoregame
                    .txt_game_id.Text = TMPlvi.Text
                    .txt_date.Text = TMPlvi.SubItems(1).Text
                    ' Only the description goes through CompactString, with a width of 200, the
                    ' field's own font and PathEllipsis. ID and date are copied unchanged.
                    .txt_description.Text = CompactString(TMPlvi.SubItems(2).Text, 200, .txt_description.Font, TextFormatFlags.PathEllipsis)
                    ' The caption carries the selected ID, so game 7 gives "Restore Game 7".
                    .btn_restore.Text = "Restore Game " & .txt_game_id.Text
                    .btn_restore.Enabled = True
                End With
            End If
        Catch ex As Exception
            ' The log entry is written only in debug runs, but the message box always appears.
            ' Rows read before the error stay in the list.
            If Debugrun Then WriteLog("[Vul_lv] error: " & ex.Message)
            MsgBox("[Vul_lv] error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs one statement that returns no rows, exactly as the caller wrote it. It returns True on
    ''' success, and False after showing the error.
    ''' </summary>
    Public Function ExecuteSQL(ByVal SQLCmd As String) As Boolean

        ' The result starts as False, so any exception leaves it False.
        ExecuteSQL = False

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()

            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            MyCommand.CommandText = SQLCmd
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()

            ExecuteSQL = True

        Catch ex As Exception
            If Debugrun Then WriteLog("[ExecuteSQL] error: " & ex.Message)
            MsgBox("[ExecuteSQL] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Runs one delete. The value ID is bound to @ID in SQLCmd.
    ''' </summary>
    Public Function RemoveSaveGame(ByVal SQLCmd As String, ByVal ID As Integer) As Boolean

        ' The result starts as False and becomes True only after the delete has run without an
        ' exception.
        RemoveSaveGame = False

        Try
            ' Unlike most routines here, this one closes an open connection and then opens it
            ' again, so the delete always runs on a newly opened connection.
            If Connect.State = ConnectionState.Open Then Connect.Close()
            If Connect.State = ConnectionState.Closed Then Connect.Open()

            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            MyCommand.CommandText = SQLCmd
            ' SQLCmd must contain the placeholder @ID for the value to take effect, for example
            ' "delete from SaveGames where ID = @ID".
            MyCommand.Parameters.AddWithValue("@ID", ID)
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()

            RemoveSaveGame = True

        Catch ex As Exception
            If Debugrun Then WriteLog("[RemoveSaveGame] error: " & ex.Message)
            MsgBox("[RemoveSaveGame] error: " & ex.Message, MsgBoxStyle.Exclamation, "Alquerque says:")
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Loads pawn rows from the caller's query into Pawns, using each row's INX as the array
    ''' position. The query must return INX, MyCurrentLocation, MyBaseLocation, MyColor, CanMove,
    ''' Destination1 and Destination2. It returns True if at least one row had a non-null first
    ''' column. There is no Try, so database errors reach the caller.
    ''' </summary>
    Public Function Get_Pawns(ByVal MySQL) As Boolean
        Get_Pawns = False
        Dim Pawns_found As Boolean = False
        Dim myInx As Integer
        Dim myDestination1 As String = ""
        Dim myDestination2 As String = ""


        If Connect.State = ConnectionState.Closed Then Connect.Open()
        Dim MyCommand As SQLiteCommand
        MyCommand = Connect.CreateCommand
        MyCommand.CommandText = MySQL
        Dim reader As SQLiteDataReader = MyCommand.ExecuteReader

        Do While reader.Read
            If reader.HasRows = True Then
                ' A row whose first column is null is skipped and does not count as found.
                If IsDBNull(reader.Item(0)) = False Then
                    Pawns_found = True
                    ' INX is used directly as the index, so Pawns must already be large enough for
                    ' every stored INX. Names are looked up among MainFrm's controls, and TryCast
                    ' gives Nothing when no control has that name or it is not a PictureBox.
                    myInx = reader.GetInt32(reader.GetOrdinal("INX"))
                    Pawns(myInx).MyCurrentLocation = TryCast(MainFrm.Controls(reader.GetString(reader.GetOrdinal("MyCurrentLocation"))), PictureBox)
                    Pawns(myInx).MyBaseLocation = TryCast(MainFrm.Controls(reader.GetString(reader.GetOrdinal("MyBaseLocation"))), PictureBox)
                    Pawns(myInx).MyColor = reader.GetString(reader.GetOrdinal("MyColor"))
                    Pawns(myInx).CanMove = reader.GetBoolean(reader.GetOrdinal("CanMove"))
                    myDestination1 = reader.GetString(reader.GetOrdinal("Destination1"))
                    ' An empty name means there is no destination and becomes Nothing. This
                    ' matches WritePawns, which stores "" for a Nothing destination.
                    If myDestination1 = "" Then
                        Pawns(myInx).Destination1 = Nothing
                    Else
                        Pawns(myInx).Destination1 = TryCast(MainFrm.Controls(myDestination1), PictureBox)
                    End If

                    myDestination2 = reader.GetString(reader.GetOrdinal("Destination2"))
                    If myDestination2 = "" Then
                        Pawns(myInx).Destination2 = Nothing
                    Else
                        Pawns(myInx).Destination2 = TryCast(MainFrm.Controls(myDestination2), PictureBox)
                    End If

                End If
            End If
        Loop
        MyCommand.Dispose()
        reader.Close()
        reader.Dispose()
        ' The result reports whether any usable row was read, not whether every control name was
        ' found.
        Get_Pawns = Pawns_found

    End Function

    ''' <summary>
    ''' Rebuilds MoveHistory from the caller's query, placing each row at the index given by its
    ''' RecNum. The query must return RecNum, PlayerInx, MoveNumber, PawnInx, Source, Destination,
    ''' Killcount, Score and RemainingScore.
    ''' </summary>
    Public Function Get_MoveHistory(ByVal MySQL) As Boolean
        Dim moves_found As Boolean = False
        Dim myInx As Integer

        Dim mySource As PictureBox = Nothing
        Dim myDestination As PictureBox = Nothing
        Dim SourceName As String = ""
        Dim DestinationName As String = ""

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            MyCommand.CommandText = MySQL
            ' Clearing the array first makes the first row allocate a new array, so entries from
            ' the previous game are not carried over.
            If MoveHistory IsNot Nothing Then MoveHistory = Nothing
            Dim reader As SQLiteDataReader = MyCommand.ExecuteReader
            Do While reader.Read
                If reader.HasRows = True Then
                    If IsDBNull(reader.Item(0)) = False Then
                        moves_found = True
                        myInx = reader.GetInt32(reader.GetOrdinal("RecNum"))
                        ' The upper bound is set to each row's RecNum, so rows must arrive in
                        ' ascending RecNum for all of them to be kept. For example, RecNums 0, 1
                        ' and 2 leave an array of length 3.
                        If MoveHistory Is Nothing Then
                            ReDim MoveHistory(myInx)
                        Else
                            ReDim Preserve MoveHistory(myInx)
                        End If
                        ReDim Preserve MoveHistory(myInx)
                        SourceName = reader.GetString(reader.GetOrdinal("Source"))
                        DestinationName = reader.GetString(reader.GetOrdinal("Destination"))
                        ' Stored control names become MainFrm PictureBoxes, or Nothing when no
                        ' PictureBox by that name exists.
                        mySource = TryCast(MainFrm.Controls(SourceName), PictureBox)
                        myDestination = TryCast(MainFrm.Controls(DestinationName), PictureBox)
                        MoveHistory(myInx).RecNum = myInx
                        MoveHistory(myInx).PlayerInx = reader.GetInt32(reader.GetOrdinal("PlayerInx"))
                        MoveHistory(myInx).MoveNumber = reader.GetInt32(reader.GetOrdinal("MoveNumber"))
                        MoveHistory(myInx).PawnInx = reader.GetInt32(reader.GetOrdinal("PawnInx"))
                        MoveHistory(myInx).Source = mySource
                        MoveHistory(myInx).Destination = myDestination
                        MoveHistory(myInx).KillCount = reader.GetInt32(reader.GetOrdinal("Killcount"))
                        MoveHistory(myInx).Score = reader.GetInt32(reader.GetOrdinal("Score"))
                        MoveHistory(myInx).RemainingScore = reader.GetInt32(reader.GetOrdinal("RemainingScore"))
                    End If
                End If
            Loop
            MyCommand.Dispose()
            reader.Close()
            reader.Dispose()
            ' After a read without errors the result is True even when no rows came back; in that
            ' case MoveHistory stays Nothing. False therefore only reports an exception.
            moves_found = True
        Catch ex As Exception
            moves_found = False
            If Debugrun Then WriteLog("[Get_MoveHistory] error: " & ex.Message)
            MsgBox("[Get_MoveHistory] error: " & ex.Message, MsgBoxStyle.Exclamation, "Fox and Geese says:")
        End Try

        Get_MoveHistory = moves_found

    End Function

    ''' <summary>
    ''' Rebuilds KilledPawns from the caller's query, placing each row at the index given by its
    ''' RecNum. The query must return RecNum, MoveInx, PawnInx and KillingField.
    ''' </summary>
    Public Function Get_KilledPawns(ByVal MySQL) As Boolean
        Dim pawns_found As Boolean = False
        Dim MyInx As Integer
        Dim mykillingField As PictureBox = Nothing
        Dim KillingFieldName As String = ""

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            MyCommand.CommandText = MySQL

            ' Emptying the array first means the first row starts a new array rather than
            ' extending the previous game's entries.
            If KilledPawns IsNot Nothing Then KilledPawns = Nothing
            Dim reader As SQLiteDataReader = MyCommand.ExecuteReader
            Do While reader.Read
                If reader.HasRows = True Then
                    If IsDBNull(reader.Item(0)) = False Then
                        pawns_found = True
                        MyInx = reader.GetInt32(reader.GetOrdinal("RecNum"))
                        ' As in Get_MoveHistory, the upper bound follows each row's RecNum, so
                        ' ascending RecNum order keeps every row. The highest RecNum sets the
                        ' final length.
                        If KilledPawns Is Nothing Then
                            ReDim KilledPawns(MyInx)
                        Else
                            ReDim Preserve KilledPawns(MyInx)
                        End If
                        ReDim Preserve KilledPawns(MyInx)
                        KillingFieldName = reader.GetString(reader.GetOrdinal("KillingField"))

                        ' The stored name of the field is turned back into a MainFrm PictureBox,
                        ' which is Nothing if no PictureBox by that name exists.
                        mykillingField = TryCast(MainFrm.Controls(KillingFieldName), PictureBox)

                        KilledPawns(MyInx).RecNum = MyInx
                        KilledPawns(MyInx).MoveInx = reader.GetInt32(reader.GetOrdinal("MoveInx"))
                        KilledPawns(MyInx).PawnInx = reader.GetInt32(reader.GetOrdinal("PawnInx"))
                        KilledPawns(MyInx).KillingField = mykillingField

                    End If
                End If
            Loop
            ' True is set once the rows have been read, whether or not any were found. An empty
            ' result leaves KilledPawns as Nothing.
            pawns_found = True
            MyCommand.Dispose()
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            pawns_found = False
            If Debugrun Then WriteLog("[Get_KilledPawns] error: " & ex.Message)
            MsgBox("[Get_KilledPawns] error: " & ex.Message, MsgBoxStyle.Exclamation, "Backgammon says:")
        End Try

        Get_KilledPawns = pawns_found

    End Function

    ''' <summary>
    ''' Fills PlayerSequence from the caller's query, using each row's INX as the index, so the
    ''' array must already hold every stored INX. It returns True if at least one row with a
    ''' non-null first column was read, and False on an exception.
    ''' </summary>
    Public Function Get_player(ByVal MySQL As String) As Boolean
        Get_player = False
        Dim PlayerFound As Boolean = False
        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand()
            MyCommand.CommandText = MySQL

            Dim reader As SQLiteDataReader = MyCommand.ExecuteReader

            Do While reader.Read
                If reader.HasRows = True Then
                    If IsDBNull(reader.Item(0)) = False Then
                        PlayerFound = True
                        Dim MyInx As Integer
                        MyInx = reader.GetInt32(reader.GetOrdinal("INX"))
                        ' Alias, player type and colour are read with GetString. A null in any of
                        ' them raises an exception, which the Catch turns into a False result.
                        PlayerSequence(MyInx).myAlias = reader.GetString(reader.GetOrdinal("MyAlias"))
                        PlayerSequence(MyInx).MyTypeOfPlayer = reader.GetString(reader.GetOrdinal("myTypeOfPlayer"))
                        PlayerSequence(MyInx).myColor = reader.GetString(reader.GetOrdinal("myColor"))
                    End If
                End If
            Loop
            MyCommand.Dispose()
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            PlayerFound = False
            If Debugrun Then WriteLog("[Get_player] error  " & ex.Message)
            MsgBox("[Get_player] error " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        End Try

        Get_player = PlayerFound
    End Function

    ''' <summary>
    ''' Reads only the first row of the query into SaveGameArray(0) and returns that element. Succes
    ''' is set through ByRef: True only for a row whose first column is not null.
    ''' </summary>
    Public Function Get_SaveGames(ByVal MySQL As String, ByRef Succes As Boolean) As SavegamesRecord
        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand()
            MyCommand.CommandText = MySQL

            Dim reader As SQLiteDataReader = MyCommand.ExecuteReader
            ' Read is called once, so any rows after the first are ignored.
            reader.Read()

            If reader.HasRows = True Then
                If IsDBNull(reader.Item(0)) = False Then
                    Succes = True
                    SaveGameArray(0).ID = reader.GetInt32(reader.GetOrdinal("ID"))
                    SaveGameArray(0).GAMESTAGE = reader.GetString(reader.GetOrdinal("GAMESTAGE"))
                    SaveGameArray(0).CURRENT_PLAYER = reader.GetInt32(reader.GetOrdinal("CURRENT_PLAYER"))
                    SaveGameArray(0).TXT_INFO = reader.GetString(reader.GetOrdinal("TXT_INFO"))
                    SaveGameArray(0).DESCRIPTION = reader.GetString(reader.GetOrdinal("DESCRIPTION"))
                    SaveGameArray(0).Stick1 = reader.GetInt32(reader.GetOrdinal("Stick1"))
                    SaveGameArray(0).Stick2 = reader.GetInt32(reader.GetOrdinal("Stick2"))
                    SaveGameArray(0).Stick3 = reader.GetInt32(reader.GetOrdinal("Stick3"))
                    SaveGameArray(0).Stick4 = reader.GetInt32(reader.GetOrdinal("Stick4"))
                    SaveGameArray(0).RemainingScore = reader.GetInt32(reader.GetOrdinal("RemainingScore"))
                    ' These three flags are stored as 0 or 1 by WriteToSaveGames and read back
                    ' here with GetBoolean.
                    SaveGameArray(0).ApplyRule8 = reader.GetBoolean(reader.GetOrdinal("ApplyRule8"))
                    SaveGameArray(0).BTN_CAST_ENABLED = reader.GetBoolean(reader.GetOrdinal("BTN_CAST_ENABLED"))
                    SaveGameArray(0).btn_moves_enabled = reader.GetBoolean(reader.GetOrdinal("btn_moves_enabled"))
                Else
                    Succes = False
                End If
            Else
                ' When no row is found, SaveGameArray(0) is still returned with whatever it held
                ' before, so callers must check Succes before using the record.
                Succes = False
            End If

            MyCommand.Dispose()
            reader.Close()
            reader.Dispose()
        Catch ex As Exception
            Succes = False
            If Debugrun Then WriteLog("[Get_SaveGames] error: " & ex.Message)
            MsgBox("[Get_SaveGames] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        End Try

        Get_SaveGames = SaveGameArray(0)
    End Function

    ''' <summary>
    ''' Returns the first column of the first row as a string. It returns "" when there are no rows,
    ''' when that value is null, or when an error occurs.
    ''' </summary>
    Public Function Get_String(ByVal MySQL As String) As String
        Dim retString As String = ""
        If Debugrun Then WriteLog("[Get_String] start")

        Try
            ' The connection is closed before opening and closed again at the end, so this routine
            ' always leaves Connect closed on success.
            Connect.Close()
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand()
            MyCommand.CommandText = MySQL

            Dim reader As SQLiteDataReader = MyCommand.ExecuteReader
            reader.Read()

            If reader.HasRows = True Then
                If IsDBNull(reader.Item(0)) = False Then
                    ' The value is converted implicitly to String, so numeric results come back in
                    ' their text form.
                    retString = reader.Item(0)
                Else
                    retString = ""
                End If
            Else
                retString = ""
            End If
            MyCommand.Dispose()
            reader.Close()
            reader.Dispose()
            reader = Nothing

            Connect.Close()
        Catch ex As Exception
            MsgBox("[Get_String] error " & ex.Message, MsgBoxStyle.Exclamation, "SQL says:")
            retString = ""
        Finally
            If Debugrun Then WriteLog("[Get_String] einde")
            Get_String = retString
        End Try

    End Function

    ''' <summary>
    ''' Deletes the SaveGames row whose ID is shown in the SaveGame form. Rows in the other tables
    ''' that carry the same GME_ID are not touched here.
    ''' </summary>
    Public Sub doRollBack()
        Dim sqlCMD As String
        Dim MyGAME_ID As Integer

        ' The form field must hold a number. The conversion runs before the Try, so text that is
        ' not a number raises the error to the caller.
        MyGAME_ID = SaveGame.txt_game_id.Text

        Try

            If Connect.State = ConnectionState.Open Then Connect.Close()
            If Connect.State = ConnectionState.Closed Then Connect.Open()

            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            ' The ID is joined into the statement as an integer, for example "delete from
            ' SaveGames where ID =12".
            sqlCMD = "delete from SaveGames where ID =" & MyGAME_ID
            MyCommand.CommandText = sqlCMD
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()

        Catch ex As Exception
            MsgBox("[doRollBack] error " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")

        End Try

    End Sub

    ''' <summary>
    ''' Hands out the next game ID. It reads the largest NEXTVAL in GME_SEQ1, adds one, inserts the
    ''' new value, then deletes every smaller value so the table is left with one row. For example,
    ''' a table holding 5 ends up holding 6, and 6 is returned. An empty table gives 1.
    ''' </summary>
    Public Function GME_SEQ1_NEXTVAL() As Integer

        Dim Huidige_GAMEID As Integer = -1
        Dim Nieuwe_GAMEID As Integer = -1

        Try

            If Connect.State = ConnectionState.Closed Then Connect.Open()

            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            MyCommand.CommandText = "select max(NEXTVAL) from GME_SEQ1"
            Dim reader As SQLiteDataReader = MyCommand.ExecuteReader
            reader.Read()

            ' max() on an empty table returns one row with a null value, so the null branch is the
            ' one that yields 0 and a first ID of 1.
            If reader.HasRows = True Then
                If IsDBNull(reader.Item(0)) = False Then
                    Huidige_GAMEID = reader.Item(0)
                Else
                    Huidige_GAMEID = 0
                End If
            Else
                Huidige_GAMEID = 0
            End If
            Nieuwe_GAMEID = Huidige_GAMEID + 1
            reader.Close()
            ' The same command object is reused for the insert once the reader has been closed.
            MyCommand.CommandText = "insert into GME_SEQ1 (NEXTVAL) values (" & Nieuwe_GAMEID & ");"
            MyCommand.ExecuteNonQuery()
            reader.Close()
            reader.Dispose()
            ' The connection is closed between the insert and the clean-up, and opened again just
            ' below.
            Connect.Close()

            '/* delete old GREATEST unused (identity) */
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            ' Deleting every value below the new one keeps the table to a single row, which stays
            ' the maximum for the next call.
            MyCommand.CommandText = "delete from GME_SEQ1 where NEXTVAL < " & Nieuwe_GAMEID & ";"
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()

            If Connect.State = ConnectionState.Open Then _
                Connect.Close()

        Catch ex As Exception
            MsgBox("[GME_SEQ1_NEXTVAL] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
            GME_SEQ1_NEXTVAL = -1
        End Try

        ' Returns Nieuwe_GAMEID, which is still -1 if the error happened before the new ID was
        ' computed.
        Return Nieuwe_GAMEID

    End Function

    ''' <summary>
    ''' Inserts one Player row for each entry of PlayerSequence under game ID, using the array
    ''' position as INX. This is the INX that Get_player later uses as the index.
    ''' </summary>
    Public Function WritePlayer(ByRef ID As Integer) As Boolean
        WritePlayer = False
        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()

            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            Dim SqlCmd As String
            Dim WhereInString As String
            Dim InsertString As String = "insert into Player (INX , GME_ID ,myAlias ,myTypeOfPlayer ,myColor) " &
            " VALUES ("

            For MyPlayerInx As Integer = 0 To PlayerSequence.Length - 1
                ' INX and ID are written directly into the statement text. Alias, type and colour
                ' are bound as parameters, and If(...) turns Nothing into "".
                WhereInString = MyPlayerInx & "," & ID & ",@myAlias,@myTypeOfPlayer,@myColor);"
                SqlCmd = InsertString & WhereInString
                MyCommand.CommandText = SqlCmd
                ' The command is reused in every pass, so its parameters are cleared and each
                ' insert binds only the current player's three values.
                MyCommand.Parameters.Clear()
                MyCommand.Parameters.AddWithValue("@myAlias", If(PlayerSequence(MyPlayerInx).myAlias, ""))
                MyCommand.Parameters.AddWithValue("@myTypeOfPlayer", If(PlayerSequence(MyPlayerInx).MyTypeOfPlayer, ""))
                MyCommand.Parameters.AddWithValue("@myColor", If(PlayerSequence(MyPlayerInx).myColor, ""))
                MyCommand.ExecuteNonQuery()
            Next
            MyCommand.Dispose()

            ' If an insert fails partway through, the rows already inserted stay and the result is
            ' False.
            WritePlayer = True
        Catch ex As Exception
            MsgBox("[WritePlayer] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Inserts one Pawns row for each pawn under game ID, using the array position as INX and
    ''' storing each location as its control name. Get_Pawns reads the rows back.
    ''' </summary>
    Public Function WritePawns(ByRef ID As Integer) As Boolean
        WritePawns = False

        Dim MyDestination1 As String = ""
        Dim MyDestination2 As String = ""

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            Dim SqlCmd As String
            Dim WhereInString As String
            Dim InsertString As String = "insert into Pawns (INX , GME_ID ,MyCurrentLocation ,MyBaseLocation, MyColor, CanMove, Destination1, Destination2 ) " &
            "VALUES ("

            For Inx As Integer = 0 To Pawns.Length - 1
                ' A destination of Nothing is stored as "", which Get_Pawns turns back into
                ' Nothing.
                If Pawns(Inx).Destination1 IsNot Nothing Then MyDestination1 = Pawns(Inx).Destination1.Name Else MyDestination1 = ""
                If Pawns(Inx).Destination2 IsNot Nothing Then MyDestination2 = Pawns(Inx).Destination2.Name Else MyDestination2 = ""

                ' Values are joined into the statement text: names and colour go inside single
                ' quotes, and the numbers and CanMove do not. MyCurrentLocation and MyBaseLocation
                ' must not be Nothing, because their Name is read.
                WhereInString = Inx & "," & _
                    ID & ",'" & _
                    Pawns(Inx).MyCurrentLocation.Name & "','" & _
                    Pawns(Inx).MyBaseLocation.Name & "','" & _
                    Pawns(Inx).MyColor & "'," & _
                    Pawns(Inx).CanMove & ",'" & _
                    MyDestination1 & "','" & _
                    MyDestination2 & "');"

                SqlCmd = InsertString & WhereInString
                ' In debug runs every statement is logged before it runs, so the log shows the
                ' last pawn that was attempted.
                If Debugrun Then WriteLog(SqlCmd)
                MyCommand.CommandText = SqlCmd
                MyCommand.ExecuteNonQuery()
            Next
            MyCommand.Dispose()

            WritePawns = True
        Catch ex As Exception
            MsgBox("[WritePawns] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Inserts one MoveHistory row for each move under game ID, using the array position as RecNum.
    ''' This is the index Get_MoveHistory restores the move to.
    ''' </summary>
    Public Function WriteMovesHistory(ByRef ID As Integer) As Boolean
        WriteMovesHistory = False

        Dim MySource As String = ""
        Dim MyDestination As String = ""

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()
            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            Dim SqlCmd As String
            Dim WhereInString As String
            Dim InsertString As String = "insert into MoveHistory " &
                "(RecNum , GME_ID , PlayerInx ,MoveNumber ,PawnInx, Source, Destination, KillCount, Score, RemainingScore) " &
            "VALUES ("

            ' MoveHistory must not be Nothing, and each Source and Destination must be set,
            ' because their Name is read. Otherwise the Catch reports the error and the result is
            ' False.
            For Inx As Integer = 0 To MoveHistory.Length - 1
                MySource = MoveHistory(Inx).Source.Name
                MyDestination = MoveHistory(Inx).Destination.Name
                WhereInString = Inx & "," & _
                    ID & "," & _
                    MoveHistory(Inx).PlayerInx & "," & _
                    MoveHistory(Inx).MoveNumber & "," & _
                    MoveHistory(Inx).PawnInx & "," & _
                    "'" & MySource & "'," & _
                    "'" & MyDestination & "'," & _
                    MoveHistory(Inx).KillCount & "," & _
                    MoveHistory(Inx).Score & "," & _
                    MoveHistory(Inx).RemainingScore & ");"
                SqlCmd = InsertString & WhereInString
                If Debugrun Then WriteLog(SqlCmd)
                MyCommand.CommandText = SqlCmd
                MyCommand.ExecuteNonQuery()
            Next
            MyCommand.Dispose()

            WriteMovesHistory = True
        Catch ex As Exception
            MsgBox("[WriteMovesHistory] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
        End Try

    End Function

    ''' <summary>
    ''' Inserts one KilledPawns row for each entry under game ID, using the array position as RecNum
    ''' and storing KillingField by control name.
    ''' </summary>
    Public Function WriteKilledPawns(ByRef ID As Integer) As Boolean
        WriteKilledPawns = False

        Dim SqlCmd As String
        Dim mySaveSqlCmd As String = ""

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()

            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand
            Dim WhereInString As String
            Dim InsertString As String = "insert into KilledPawns " &
                "(RecNum , MoveInx , GME_ID ,PawnInx ,KillingField) " &
                "VALUES ("

            ' KilledPawns must not be Nothing and every KillingField must be set. An exception
            ' stops the loop, and rows inserted before it stay.
            For Inx As Integer = 0 To KilledPawns.Length - 1
                WhereInString = Inx & "," & _
                    KilledPawns(Inx).MoveInx & "," & _
                    ID & "," & _
                    KilledPawns(Inx).PawnInx & ",'" & _
                    KilledPawns(Inx).KillingField.Name & "');"
                SqlCmd = InsertString & WhereInString
                ' The last statement built is kept so that the error dump can show it. If the
                ' failure happens while a statement is being built, the dump shows the one before.
                mySaveSqlCmd = SqlCmd
                MyCommand.CommandText = SqlCmd
                MyCommand.ExecuteNonQuery()
            Next
            MyCommand.Dispose()

            WriteKilledPawns = True
        Catch ex As Exception
            ' The detailed dump of statement, line information, message and stack trace is written
            ' only in debug runs. The message box appears in every case.
            If Debugrun Then WriteLog("------ERROR DUMP------")
            If Debugrun Then WriteLog("[WriteKilledPawns] Error")
            If Debugrun Then WriteLog("SQL-statement: " & mySaveSqlCmd)
            If Debugrun Then WriteLog(GetErrorLineNumber(ex))
            If Debugrun Then WriteLog(ex.Message)
            If Debugrun Then WriteLog(ex.StackTrace)
            If Debugrun Then WriteLog("----------------------")
            MsgBox("[WriteKilledPawns] Error (check dump) : " & ex.Message)
        Finally
        End Try
    End Function


    ''' <summary>
    ''' Inserts the SaveGames header row for game ID: timestamp, game stage, current player, status
    ''' text, the four stick values, remaining score, description and three 0/1 flags. Get_SaveGames
    ''' reads this row back.
    ''' </summary>
    Public Function WriteToSaveGames(ByRef ID As Integer, ByRef Description As String) As Boolean
        WriteToSaveGames = False

        Dim SqlCmd As String
        Dim i_rule8 As Integer = 0
        Dim i_btn_moves_enabled As Integer = 0
        Dim i_btn_rule_enabled As Integer = 0

        ' The timestamp is written as yyyy-MM-dd HH:mm:ss text, so sorting by text also sorts by
        ' time.
        Dim MyNow As String = Now.ToString("yyyy-MM-dd HH:mm:ss")

        ' The flags are stored as 0 or 1 integers, which Get_SaveGames reads back with GetBoolean.
        If Rule8 = True Then i_rule8 = 1

        If MainFrm.move_options.Enabled = True Then i_btn_moves_enabled = 1

        ' btn_cast's state goes into BTN_CAST_ENABLED, and move_options' state goes into
        ' btn_moves_enabled, according to the column order in the insert below.
        If MainFrm.btn_cast.Enabled = True Then i_btn_rule_enabled = 1

        Try
            If Connect.State = ConnectionState.Closed Then Connect.Open()


            Dim MyCommand As SQLiteCommand
            MyCommand = Connect.CreateCommand

            ' Each stick's Tag is converted with CInt, so every Tag must hold a value that can be
            ' converted to an integer. Otherwise the Catch reports it and nothing is inserted.
            SqlCmd = "insert into SaveGames (ID, TIMESTAMP, GAMESTAGE,CURRENT_PLAYER,TXT_INFO,Stick1,Stick2,Stick3,Stick4,RemainingScore,DESCRIPTION,ApplyRule8,BTN_CAST_ENABLED,btn_moves_enabled) VALUES (" & ID & ",'" & MyNow & "','" & GameStage & "'," & CurrentPlayer & ",@TXT_INFO," & CInt(MainFrm.stick1.Tag) & "," & CInt(MainFrm.stick2.Tag) & "," & CInt(MainFrm.stick3.Tag) & "," & CInt(MainFrm.stick4.Tag) & "," & RemainingScore & ",@DESCRIPTION," & i_rule8 & "," & i_btn_rule_enabled & "," & i_btn_moves_enabled & ");"

            If Debugrun Then WriteLog(SqlCmd)
            MyCommand.CommandText = SqlCmd
            ' Status text and description are bound as parameters rather than joined into the
            ' text, and If(...) turns Nothing into "".
            MyCommand.Parameters.AddWithValue("@TXT_INFO", If(MainFrm.lbl_status.Items("status").Text, ""))
            MyCommand.Parameters.AddWithValue("@DESCRIPTION", If(Description, ""))
            MyCommand.ExecuteNonQuery()
            MyCommand.Dispose()

            WriteToSaveGames = True
        Catch ex As Exception
            MsgBox("[WriteToSaveGames] error: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        Finally
        End Try

    End Function

End Module
