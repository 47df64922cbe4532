' Wires the board squares, the menus and the toolbar buttons of the main form to the routines that
' do the work. Each square is a PictureBox whose mouse and drag events go unchanged to the shared
' DoBoard routines, so the per-square handlers hold no logic and differ only in the control named
' in Handles. The menu handlers read the GameStage string and ask for confirmation before a
' "Running" game is discarded. They then open modal dialogs and check CancelWasPressed afterwards,
' clearing it so it does not carry into the next dialog. Hover handlers swap button images taken
' from PictureBoxes on Graphics, and the help entries open files in the program's folder.
Imports System.Data.SQLite
Imports System.IO

Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DragDrop on a square hands three things to DoBoardDragDrop: the dragged PictureBox as
    ''' Source, the square dropped on as Target, and sender as well.
    ''' </summary>
    Private Sub c_s07_g43_DragDrop(sender As Object, e As DragEventArgs) Handles c_s07_g43.DragDrop
        ' GetData returns Nothing when the drag holds no PictureBox, so Source can be Nothing.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        ' Assigning sender throws InvalidCastException if it is not a PictureBox. These handlers
        ' rely on each square being one.
        Dim Target As PictureBox = sender
        ' Target and sender are the same object. The implicit Object-to-PictureBox conversion
        ' above only compiles with Option Strict Off.
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    ''' <summary>
    ''' These handlers keep no state between events, so anything that links a MouseDown, the
    ''' MouseMoves after it and a later drag must live in the DoBoard routines.
    ''' </summary>
    Private Sub c_s07_g43_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s07_g43.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub
    ''' <summary>
    ''' Windows Forms raises MouseDown before the MouseMove and MouseUp events of the same press.
    ''' </summary>
    Private Sub c_s07_g43_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s07_g43.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub
    ''' <summary>
    ''' MouseUp goes to the square the button was pressed on, because Windows Forms keeps the mouse
    ''' captured by the control that got MouseDown.
    ''' </summary>
    Private Sub c_s06_g42_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s06_g42.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s06_g42_DragEnter(sender As Object, e As DragEventArgs) Handles c_s06_g42.DragEnter
        ' The square under the cursor is passed as the target. The dragged data is not read in this
        ' handler.
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s06_g42_DragDrop(sender As Object, e As DragEventArgs) Handles c_s06_g42.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s06_g42_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s06_g42.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s06_g42_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s06_g42.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' From here on, each square repeats the same five forwards and only the control name changes.
    ''' A new square needs all five with its own name, or some of its events will not reach the
    ''' board routines.
    ''' </summary>
    Private Sub c_s05_g41_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s05_g41.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Windows Forms only raises DragDrop on a square if the Effect left on e after DragEnter is
    ''' not None. Whatever Effect DoBoardDragEnter leaves therefore controls whether this square can
    ''' take a drop.
    ''' </summary>
    Private Sub c_s05_g41_DragEnter(sender As Object, e As DragEventArgs) Handles c_s05_g41.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s05_g41_DragDrop(sender As Object, e As DragEventArgs) Handles c_s05_g41.DragDrop
        ' GetData with a Type looks up the data by that type's full name as its format. It only
        ' finds a PictureBox that was put into the drag data under that type.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s05_g41_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s05_g41.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s05_g41_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s05_g41.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s04_g40_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s04_g40.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s04_g40_DragEnter(sender As Object, e As DragEventArgs) Handles c_s04_g40.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s04_g40_DragDrop(sender As Object, e As DragEventArgs) Handles c_s04_g40.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s04_g40_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s04_g40.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s04_g40_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s04_g40.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s12_g48_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s12_g48.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s12_g48_DragEnter(sender As Object, e As DragEventArgs) Handles c_s12_g48.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s12_g48_DragDrop(sender As Object, e As DragEventArgs) Handles c_s12_g48.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s12_g48_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s12_g48.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s12_g48_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s12_g48.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s46_g10_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s46_g10.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s46_g10_DragEnter(sender As Object, e As DragEventArgs) Handles c_s46_g10.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s46_g10_DragDrop(sender As Object, e As DragEventArgs) Handles c_s46_g10.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s46_g10_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s46_g10.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s46_g10_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s46_g10.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s47_g11_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s47_g11.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s47_g11_DragEnter(sender As Object, e As DragEventArgs) Handles c_s47_g11.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s47_g11_DragDrop(sender As Object, e As DragEventArgs) Handles c_s47_g11.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s47_g11_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s47_g11.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s47_g11_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s47_g11.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s48_g12_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s48_g12.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s48_g12_DragEnter(sender As Object, e As DragEventArgs) Handles c_s48_g12.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s48_g12_DragDrop(sender As Object, e As DragEventArgs) Handles c_s48_g12.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s48_g12_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s48_g12.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s48_g12_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s48_g12.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' These handlers are attached through Handles clauses, so every square named in them must be
    ''' declared WithEvents on the form for this code to compile.
    ''' </summary>
    Private Sub c_s38_g02_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s38_g02.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s38_g02_DragEnter(sender As Object, e As DragEventArgs) Handles c_s38_g02.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s38_g02_DragDrop(sender As Object, e As DragEventArgs) Handles c_s38_g02.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s38_g02_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s38_g02.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s38_g02_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s38_g02.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s39_g03_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s39_g03.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s39_g03_DragEnter(sender As Object, e As DragEventArgs) Handles c_s39_g03.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s39_g03_DragDrop(sender As Object, e As DragEventArgs) Handles c_s39_g03.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s39_g03_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s39_g03.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s39_g03_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s39_g03.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s40_g04_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s40_g04.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s40_g04_DragEnter(sender As Object, e As DragEventArgs) Handles c_s40_g04.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s40_g04_DragDrop(sender As Object, e As DragEventArgs) Handles c_s40_g04.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s40_g04_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s40_g04.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s40_g04_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s40_g04.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s41_g05_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s41_g05.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub
    Private Sub c_s41_g05_DragEnter(sender As Object, e As DragEventArgs) Handles c_s41_g05.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s41_g05_DragDrop(sender As Object, e As DragEventArgs) Handles c_s41_g05.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s41_g05_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s41_g05.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s41_g05_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s41_g05.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s42_g06_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s42_g06.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s42_g06_DragEnter(sender As Object, e As DragEventArgs) Handles c_s42_g06.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s42_g06_DragDrop(sender As Object, e As DragEventArgs) Handles c_s42_g06.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s42_g06_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s42_g06.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s42_g06_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s42_g06.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s43_g07_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s43_g07.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s43_g07_DragEnter(sender As Object, e As DragEventArgs) Handles c_s43_g07.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s43_g07_DragDrop(sender As Object, e As DragEventArgs) Handles c_s43_g07.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s43_g07_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s43_g07.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s43_g07_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s43_g07.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s44_g08_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s44_g08.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s44_g08_DragEnter(sender As Object, e As DragEventArgs) Handles c_s44_g08.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s44_g08_DragDrop(sender As Object, e As DragEventArgs) Handles c_s44_g08.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s44_g08_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s44_g08.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s44_g08_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s44_g08.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s45_g09_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s45_g09.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s45_g09_DragEnter(sender As Object, e As DragEventArgs) Handles c_s45_g09.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s45_g09_DragDrop(sender As Object, e As DragEventArgs) Handles c_s45_g09.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s45_g09_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s45_g09.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s45_g09_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s45_g09.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Every handler passes sender on, so the DoBoard routines tell the squares apart only by that
    ''' object.
    ''' </summary>
    Private Sub c_s37_g01_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s37_g01.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s37_g01_DragEnter(sender As Object, e As DragEventArgs) Handles c_s37_g01.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub
    Private Sub c_s37_g01_DragDrop(sender As Object, e As DragEventArgs) Handles c_s37_g01.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub
    Private Sub c_s37_g01_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s37_g01.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s37_g01_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s37_g01.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Show opens Routes without blocking, unlike the ShowDialog calls elsewhere here, so the board
    ''' stays usable while it is open.
    ''' </summary>
    Private Sub ShowRoutesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowRoutesToolStripMenuItem.Click
        Routes.Show()
    End Sub

    ''' <summary>
    ''' Hover swaps in the focus artwork and leaving restores the enabled artwork. Neither handler
    ''' checks game state, so the cast button always shows the enabled image once the pointer
    ''' leaves.
    ''' </summary>
    Private Sub btn_cast_MouseEnter(sender As Object, e As EventArgs) Handles btn_cast.MouseEnter
        btn_cast.Image = Graphics.pb_cast_gotfocus.Image
    End Sub

    Private Sub btn_cast_MouseLeave(sender As Object, e As EventArgs) Handles btn_cast.MouseLeave
        btn_cast.Image = Graphics.pb_cast_enabled.Image
    End Sub
    ''' <summary>
    ''' Both branches end in the same steps: ChoosePlayers is shown modally, then CancelWasPressed
    ''' decides whether SetUpNewGame runs. Only a "Running" game adds the Yes/No question. Any other
    ''' GameStage value, such as "Idle", goes straight to the player dialog.
    ''' </summary>
    Private Sub NewGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewGameToolStripMenuItem.Click
        ' if a game is running we ask for confirmation of game stop
        If GameStage = "Running" Then
            ' The MsgBoxStyle values are flags added together to get a question icon with Yes and
            ' No buttons.
            Dim Response As MsgBoxResult = MsgBox("Realy stop current game and reset board?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Title:="Game interrupted by user")

            ' Choosing Yes replaces the game only once players are chosen. Cancelling the player
            ' dialog never reaches SetUpNewGame and leaves GameStage as it was.
            If Response = MsgBoxResult.Yes Then
                ChoosePlayers.ShowDialog()
                If CancelWasPressed = True Then
                    ' The flag is cleared before returning, so this cancel is not read as a cancel
                    ' by the next dialog that checks it.
                    CancelWasPressed = False
                    Return
                Else
                    SetUpNewGame()
                End If
            Else
                ' Answering No keeps the running game and only posts a status message.
                Info("Game continues..")
            End If
        Else
            ' With no running game, the player dialog opens without a question.
            ChoosePlayers.ShowDialog()
            If CancelWasPressed = True Then
                CancelWasPressed = False
                Return
            Else
                SetUpNewGame()
            End If
        End If

    End Sub

    Private Sub new_game_Click(sender As Object, e As EventArgs) Handles new_game.Click
        ' Passing Nothing works because the menu handler reads neither sender nor e. The toolbar
        ' button thus gets the same confirmation and set-up path as the menu entry.
        NewGameToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub new_game_MouseEnter(sender As Object, e As EventArgs) Handles new_game.MouseEnter
        new_game.Image = Graphics.pb_new_game_gotfocus.Image
    End Sub

    Private Sub new_game_MouseLeave(sender As Object, e As EventArgs) Handles new_game.MouseLeave
        ' Leaving always restores the active image, whatever the game state.
        new_game.Image = Graphics.pb_new_game_active.Image
    End Sub

    Private Sub SaveCurrentGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveCurrentGameToolStripMenuItem.Click
        ' Saving is refused unless GameStage is exactly "Running", so any other stage only gets
        ' the information box.
        If GameStage <> "Running" Then
            MsgBox("One can only save running Games.", MsgBoxStyle.Information, Title:="Alquerque says:")
        Else
            SaveGame.ShowDialog()
            ' Nothing follows the dialog, so this check only clears CancelWasPressed for later
            ' dialogs and the Return does not change the flow.
            If CancelWasPressed = True Then
                CancelWasPressed = False
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike New Game, only a running game asks first; otherwise RestoreGame opens at once.
    ''' </summary>
    Private Sub LoadPreviousGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadPreviousGameToolStripMenuItem.Click

        ' if a game is running we ask for confirmation of game stop
        If GameStage = "Running" Then
            Dim Response As MsgBoxResult = MsgBox("Realy stop current game and restore a previous game?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Title:="Game interrupted by user")

            ' Only No or Cancel stops here. Case Else is empty, so Yes falls through to the
            ' restore dialog below.
            Select Case Response
                Case MsgBoxResult.Cancel, MsgBoxResult.No
                    Return
                Case Else
            End Select
        End If
        RestoreGame.ShowDialog()
        If CancelWasPressed = True Then
            CancelWasPressed = False
            Return
        End If
    End Sub

    Private Sub undo_Click(sender As Object, e As EventArgs) Handles undo.Click
        ' And binds tighter than Or, so the dialog opens when the game is running and a first move
        ' was made, or whenever RollBackPossible is True. For example, GameStage "Idle",
        ' FirstMoveMade True and RollBackPossible True gives (False And True) Or True, which is
        ' True. And does not short-circuit, so both of its sides are evaluated.
        If GameStage = "Running" And FirstMoveMade Or RollBackPossible Then
            Rollback.ShowDialog()
        End If
    End Sub

    Private Sub undo_MouseEnter(sender As Object, e As EventArgs) Handles undo.MouseEnter
        ' The same condition as the click, so the focus image appears exactly when a click would
        ' open the dialog.
        If GameStage = "Running" And FirstMoveMade Or RollBackPossible Then
            undo.Image = Graphics.pb_rollback_gotfocus.Image
        End If
    End Sub

    Private Sub undo_MouseLeave(sender As Object, e As EventArgs) Handles undo.MouseLeave

        ' This test leaves out RollBackPossible. When only RollBackPossible is True, hovering
        ' shows the focus image but leaving shows the inactive one.
        If GameStage = "Running" And FirstMoveMade Then
            undo.Image = Graphics.pb_rollback_active.Image
        Else
            undo.Image = Graphics.pb_rollback_inactive.Image
        End If

    End Sub

    Private Sub RemoveSavedGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveSavedGameToolStripMenuItem.Click
        ' This dialog opens whatever GameStage holds.
        RemoveSaveGames.ShowDialog()
    End Sub

    Private Sub ExitGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitGameToolStripMenuItem.Click

        ' if a game is running we ask for confirmation of game stop
        If GameStage = "Running" Then
            ' A running game needs OK before exiting. Cancel leaves through Exit Sub with the game
            ' untouched.
            Dim Response As MsgBoxResult = MsgBox(" Please confirm to Stop and Exit this game.", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, Title:="Surakarta asks:")

            If Response = MsgBoxResult.Ok OrElse Response = MsgBoxResult.Yes Then
                'Stop the game stage to avoid errors in the board
                GameStage = "Idle"

                ' then exit the game
                Me.Close()
                ' Close, Application.Exit and End run in this order. End stops the process at
                ' once, so no code after it runs and no further form events are handled.
                Application.Exit()
                End
            Else
                Exit Sub
            End If
        Else
            ' then exit the game
            Me.Close()
            ' With no running game, there is no question and GameStage is not changed before the
            ' same shutdown steps.
            Application.Exit()
            End
        End If

    End Sub

    Private Sub GameSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GameSettingsToolStripMenuItem.Click
        ' show game speed window
        Settings.ShowDialog()
    End Sub

    Private Sub GameRulesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GameRulesToolStripMenuItem.Click
        ' Element 0 of the command-line arguments is the program's own path. Its folder plus
        ' "\Rules.chm" gives the help file, so "D:\Apps\game.exe" becomes "D:\Apps\Rules.chm".
        ' Help.ShowHelp opens that compiled help file with this form as owner.
        Dim ExecutablePath As String = Environment.GetCommandLineArgs()(0)
        Dim FileName As String = Path.GetDirectoryName(ExecutablePath) + "\Rules.chm"
        Help.ShowHelp(Me, FileName)

    End Sub

    Private Sub AboutTablanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutTablanToolStripMenuItem.Click
        ' Both about windows open modally over the main form, which waits until they close.
        frmAbout.ShowDialog()
    End Sub

    Private Sub AboutProfessorFinkelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutProfessorFinkelToolStripMenuItem.Click
        Finkel.ShowDialog()
    End Sub

    Private Sub ProfessorFinkelsTablanGameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProfessorFinkelsTablanGameToolStripMenuItem.Click
        ' My.Application.Info.DirectoryPath is the folder of the running assembly, and
        ' Path.Combine adds the separator, so the PDF is looked for beside the program.
        Dim pdfPath As String = Path.Combine(My.Application.Info.DirectoryPath, "tablan.pdf")

        ' open as pdf file
        Try
            ' A missing file only gets an information box. Failures that arise when the path is
            ' handed to the system to open, such as no program being registered for PDF files,
            ' land in the Catch and show ex.Message.
            If IO.File.Exists(pdfPath) Then
                Process.Start(pdfPath)
            Else
                MsgBox("PDF file not found", MsgBoxStyle.Information, "The game says:")
            End If
        Catch ex As Exception
            MsgBox("Error opening file: " & ex.Message, MsgBoxStyle.Exclamation, "The Game says:")
        End Try

    End Sub
End Class
