Imports System.Runtime.ExceptionServices
Imports System.Threading

''' <summary>
''' Starts the program as its start does, on a thread of its own, and runs the tests' work on that
''' thread. Each modal window that opens meanwhile goes to the next dialog handler queued by Play.
''' </summary>
Module Ui

    Private ReadOnly Started As New ManualResetEvent(False)
    Private ReadOnly Handlers As New Queue(Of Action(Of Form))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private Unexpected As Integer
    Private HandlerFailure As ExceptionDispatchInfo
    Private DialogTimer As System.Windows.Forms.Timer
    ' My.Forms keeps its forms per thread, so the program's main window is kept here for the tests' thread.
    Private Host As MainFrm

    ''' <summary>"title: text" of every message box shown during the last Play.</summary>
    Public ReadOnly Boxes As New List(Of String)

    ''' <summary>Square names of the 24 pawns, and whether the lamp was lit, right after the start.</summary>
    Public StartSquares As String()
    Public StartLampLit As Boolean

    Private Sub Start()
        Dim ui As New Thread(
            Sub()
                IO.File.Delete("Tablan.db")
                ' The start reads the rule from the setting; the start test expects it on.
                Global.Tablan.My.Settings.Rule8 = "1"
                DialogTimer = New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler DialogTimer.Tick, AddressOf HandleDialogs
                AddHandler Application.Idle, AddressOf FirstIdle
                Global.Tablan.My.Application.Run(New String() {})
            End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Started.WaitOne()
    End Sub

    Private Sub FirstIdle(sender As Object, e As EventArgs)
        RemoveHandler Application.Idle, AddressOf FirstIdle
        StartSquares = Pawns.Select(Function(p) p.MyCurrentLocation.Name).ToArray()
        StartLampLit = Board.lamp.Image Is Art.pb_lampaan.Image
        DialogTimer.Start()
        Host = Board
        Started.Set()
    End Sub

    Private Sub HandleDialogs(sender As Object, e As EventArgs)
        Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
        Handled.RemoveWhere(Function(f) Not open.Contains(f))
        For Each dialog In open.Where(Function(f) Not Handled.Contains(f))
            Handled.Add(dialog)
            ' My.Forms shows the same instance again, perhaps before the next tick.
            Dim forget As FormClosedEventHandler = Nothing
            forget = Sub()
                         Handled.Remove(dialog)
                         RemoveHandler dialog.FormClosed, forget
                     End Sub
            AddHandler dialog.FormClosed, forget
            Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then Boxes.Add(dialog.Text & ": " & CStr(text.GetValue(dialog)))
            If Handlers.Count = 0 Then
                ' A window no test expected is closed, so that the run goes on and the test fails.
                Unexpected += 1
                dialog.DialogResult = DialogResult.Cancel
            ElseIf Handlers.Peek() Is AnyBox Then
                dialog.DialogResult = DialogResult.Cancel
            Else
                ' Posted, so that the timer ticks on for the dialogs this handler opens.
                Dim handler = Handlers.Dequeue()
                Host.BeginInvoke(Sub()
                                     Try
                                         handler(dialog)
                                     Catch ex As Exception
                                         HandlerFailure = ExceptionDispatchInfo.Capture(ex)
                                         dialog.DialogResult = DialogResult.Cancel
                                     End Try
                                 End Sub)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs work on the program's thread. Each dialog that opens meanwhile goes to the next handler;
    ''' the test fails when a handler is left over or a dialog comes unexpected.
    ''' </summary>
    Public Sub Play(work As Action, ParamArray dialogs As Action(Of Form)())
        SyncLock Started
            If Host Is Nothing Then Start()
        End SyncLock
        Dim failure As ExceptionDispatchInfo = Nothing
        Host.Invoke(
            Sub()
                Boxes.Clear()
                Handlers.Clear()
                Unexpected = 0
                HandlerFailure = Nothing
                For Each dialog In dialogs
                    Handlers.Enqueue(dialog)
                Next
                Try
                    work()
                    If HandlerFailure IsNot Nothing Then HandlerFailure.Throw()
                    Assert.True(Handlers.Count = 0 OrElse Handlers.Peek() Is AnyBox, Handlers.Count & " expected dialog(s) did not open")
                    Assert.True(Unexpected = 0, "unexpected dialog(s): " & String.Join(" | ", Boxes))
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                End Try
            End Sub)
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Public Sub Close()
        If Host IsNot Nothing Then Host.Invoke(Sub() Host.Close())
    End Sub

    ''' <summary>As the last handler: closes every further dialog, for play whose casts are random.</summary>
    Public ReadOnly AnyBox As Action(Of Form) = Sub(box) Exit Sub

    ''' <summary>Answers a message box.</summary>
    Public Function Answer(result As DialogResult) As Action(Of Form)
        Return Sub(box) box.DialogResult = result
    End Function

    ''' <summary>Raises one of a control's events through its protected On... method, as the pointer does.</summary>
    Private Sub Raise(control As Control, onEvent As String, args As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {args})
    End Sub

    ''' <summary>Raises a control's Click event, as a mouse click does.</summary>
    Public Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Presses a mouse button on a control, as the pointer does.</summary>
    Public Sub MouseDown(control As Control, button As MouseButtons)
        Raise(control, "OnMouseDown", New MouseEventArgs(button, 1, 5, 5, 0))
    End Sub

    ''' <summary>Moves the pointer onto a control.</summary>
    Public Sub MouseEnter(control As Control)
        Raise(control, "OnMouseEnter", EventArgs.Empty)
    End Sub

    ''' <summary>A fresh game of two human sides, Gold to cast first, rule 8 off.</summary>
    Public Sub NewGame()
        Initplayers()
        Rule8 = False
        CurrentPlayer = Player.Gold
        SetUpNewGame()
    End Sub

    ''' <summary>Lays the sticks for a score and hands the cast to the game, as btn_cast_Click does.</summary>
    Public Sub Cast(score As Integer)
        Dim backs = If(score = 2, 1, If(score = 8, 4, If(score = 12, 0, 2)))
        Dim sticks = {Board.stick1, Board.stick2, Board.stick3, Board.stick4}
        For i = 0 To 3
            sticks(i).Tag = If(i < backs, "0", "1")
        Next
        Board.lbl_score.Text = score.ToString
        ProcessThrow(score)
    End Sub

    ''' <summary>Plays a move from one square to another, as a drop does.</summary>
    Public Sub Drag(source As PictureBox, destination As PictureBox)
        DoBoardDragDrop(destination, Nothing, source, destination)
    End Sub

    Public Function Gold(number As Integer) As PictureBox
        Return GetGoldDestination(number)
    End Function

    Public Function Silver(number As Integer) As PictureBox
        Return GetSilverDestination(number)
    End Function

    ''' <summary>Sets a pawn on a square (or in the WasteBin) without a move, to arrange a position.</summary>
    Public Sub Place(pawn As Integer, square As PictureBox)
        If Pawns(pawn).MyCurrentLocation IsNot Board.WasteBin Then
            Pawns(pawn).MyCurrentLocation.Image = Nothing
            Pawns(pawn).MyCurrentLocation.Tag = ""
        End If
        Pawns(pawn).MyCurrentLocation = square
        If square IsNot Board.WasteBin Then
            square.Image = If(Pawns(pawn).MyColor = "Gold", Art.pb_gold.Image, Art.pb_silver.Image)
            square.Tag = Pawns(pawn).MyBaseLocation.Name
        End If
    End Sub

    ''' <summary>Ends the running game: Silver keeps one pawn, on Gold's 38, and Gold's first pawn strikes it there from 36.</summary>
    Public Sub FinishWithAStrike()
        For i = 13 To 23
            Place(i, Board.WasteBin)
        Next
        Place(12, Gold(38))
        Place(0, Gold(36))
        Cast(2)
        Drag(Gold(36), Gold(38))
    End Sub

    ''' <summary>Rows of a saved game in one of its five tables.</summary>
    Public Function SavedRows(table As String, id As Integer) As Long
        If Connect.State = ConnectionState.Closed Then Connect.Open()
        Using command = Connect.CreateCommand()
            command.CommandText = "select count(*) from " & table & If(table = "SaveGames", " where ID = @ID", " where GME_ID = @ID")
            command.Parameters.AddWithValue("@ID", id)
            Return CLng(command.ExecuteScalar())
        End Using
    End Function

    Public ReadOnly Property Board As MainFrm
        Get
            Return Global.Tablan.My.Forms.MainFrm
        End Get
    End Property

    Public ReadOnly Property Art As Graphics
        Get
            Return Global.Tablan.My.Forms.Graphics
        End Get
    End Property

    Public Function Status() As String
        Return Board.lbl_status.Items("status").Text
    End Function

End Module

''' <summary>
''' All test classes share the one running program; at the end its main window closes, which ends
''' the program's thread.
''' </summary>
<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramCollection), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Close()
    End Sub

End Class
