' Sets up the main game form and turns a click on the cast button into a score for the current
' turn. The load handler builds the debug log path, runs the Init routines, runs the SQL script
' against the saved-game database and reads the Rule8 setting. The cast handler animates four
' two-sided sticks, counts how many land front or back and maps that count to a score. It may
' throw again after zero scores, then passes the score to ProcessThrow. The per-square mouse and
' drag handlers only forward to the shared DoBoard routines, so board behaviour lives in those.
Imports System
Imports HKLM = Microsoft.Win32.Registry
Imports System.IO
Imports System.Data.SQLite
Imports System.Data.OleDb


Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. DebugLogFile is only built as a path here, and nothing in
    ''' this handler creates the log folder or the file.
    ''' </summary>
    Private Sub MainFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LogDir = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "log")
        ' Each date and time part is appended as a plain number with no zero padding, and
        ' DateTime.Now is read again for every part. For example, hour 9, minute 5 and second 7
        ' add "957" to the name.
        DebugLogFile = System.IO.Path.Combine(LogDir, "Debugrun_" & _
                                              DateTime.Now.Year.ToString & _
                                              DateTime.Now.Month.ToString & _
                                              DateTime.Now.Day.ToString & _
                                              DateTime.Now.Hour.ToString & _
                                              DateTime.Now.Minute.ToString & _
                                              DateTime.Now.Second.ToString & ".log")
        Initplayers()
        InitPawns()
        InitGoldVelden()
        InitSilverVelden()
        ' Makes the tables of the saved games where Tablan.db lacks them.
        ExecuteSQL(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tablan.sql")))
        ' Only the exact string "0" turns Rule8 off. Any other stored value turns it on.
        If My.Settings.Rule8 = "0" Then
            Rule8 = False
        Else
            Rule8 = True
            ' The lamp picture is changed only when Rule8 is on. When it is off, the lamp keeps
            ' whatever image it already has.
            lamp.Image = Graphics.pb_lampaan.Image
        End If
        ' Moves keyboard focus to the current-player picture once loading has finished.
        pctCurrPlayer.Select()

    End Sub


    ''' <summary>
    ''' Draws one random frame of the stick animation. Each stick shows its front or back image, but
    ''' nothing is counted and no Tag is set. Only the final throw in btn_cast_Click decides the
    ''' score, so these frames are purely visual.
    ''' </summary>
    Private Sub Mock_sticks()
        Dim i1 As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer

        ' Randomize reseeds the generator before each draw. Floor(60 * Rnd()) gives 0 to 59, and
        ' exactly half of those values are even.
        Randomize()
        i1 = Math.Floor(60 * Rnd())
        Randomize()
        i2 = Math.Floor(60 * Rnd())
        Randomize()
        i3 = Math.Floor(60 * Rnd())
        Randomize()
        i4 = Math.Floor(60 * Rnd())

        ' An even draw shows the front image and an odd draw shows the back. The 0 and 1 written
        ' into i1, i2 and i3 are not read afterwards.
        If i1 Mod 2 = 0 Then

            i1 = 0
            stick1.Image = Graphics.stick_front.Image
        Else

            i1 = 1
            stick1.Image = Graphics.stick_back.Image
        End If
        If i2 Mod 2 = 0 Then

            i2 = 0
            stick2.Image = Graphics.stick_front.Image
        Else
            stick2.Image = Graphics.stick_back.Image
            i2 = 1
        End If
        If i3 Mod 2 = 0 Then

            i3 = 0
            stick3.Image = Graphics.stick_front.Image
        Else

            i3 = 1
            stick3.Image = Graphics.stick_back.Image
        End If

        If i4 Mod 2 = 0 Then
            stick4.Image = Graphics.stick_front.Image
        Else
            stick4.Image = Graphics.stick_back.Image
        End If

        ' Lets the form repaint the new stick images before the caller sleeps.
        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' Throws the four sticks and turns the result into a score. It first plays a random-length
    ''' animation, then does one final draw that sets each stick's image and Tag. It counts front
    ''' and back faces, maps them to 2, 8, 12 or 0, and repeats the throw when the zero rules ask
    ''' for it. It then shows the score and calls ProcessThrow. The cast button is disabled here and
    ''' is not enabled again in this handler.
    ''' </summary>
    Public Sub btn_cast_Click(sender As Object, e As EventArgs) Handles btn_cast.Click
        Dim i1 As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim wp As Integer
        Dim wz As Integer
        Dim aantal_ronden As Integer
        Dim k As Integer

        Dim ZeroBool As Boolean = False
        Dim ZerosAfterWork As Boolean = False

        If DiceClickBeingProcessed Then
            Exit Sub
        End If

        ' While Waiting4Selection is set, the whole click is ignored and no throw happens.
        If Not Waiting4Selection Then    'zorgt ervoor dat de geselecteerde dobbelsteen eerst geplaats of verplaatst moet worden
            'bekijk of een speler moet casten,  of dat eerst de storm pion geplaatst of verplaatst moet worden
            DiceClickBeingProcessed = True

            ' The disabled image is set and painted through DoEvents before Enabled goes False, so
            ' the player sees the change straight away.
            btn_cast.Image = Graphics.pb_cast_disabled.Image
            Application.DoEvents()
            btn_cast.Enabled = False

            'Bewaar de geworpen score
            wz = 0

            'wz en ZeroCount zijn nodig voor het proces wanneer nog niet alle pionnen zijn ingebracht

            Do
                'logic voor beurten
                Randomize()
                wp = 0  'bewaar het aantal sticks dat aan de voorkant ligt
                k = 0   'bewaar het aantal sticks dat aan de achterkant ligt
                ' Rnd gives 0 up to but not including 1, so the animation runs 1 to 25 frames.
                ' With the 100 ms sleep, that is about 0.1 to 2.5 seconds during which the UI
                ' thread is blocked between repaints.
                For aantal_ronden = 1 To Math.Floor(25 * Rnd()) + 1
                    Mock_sticks()
                    Threading.Thread.Sleep(100)
                Next aantal_ronden

                'zet de sticks een laatste keer
                Randomize()
                ' This final draw is the real throw, and the same even-means-front rule applies.
                ' After the four checks, wp + k is always 4.
                i1 = Math.Floor(60 * Rnd())
                Randomize()
                i2 = Math.Floor(60 * Rnd())
                Randomize()
                i3 = Math.Floor(60 * Rnd())
                Randomize()
                i4 = Math.Floor(60 * Rnd())

                If i1 Mod 2 = 0 Then

                    wp = wp + 1
                    stick1.Image = Graphics.stick_front.Image
                    ' The Tag records the face that landed: "1" for front and "0" for back.
                    stick1.Tag = "1"
                Else

                    stick1.Image = Graphics.stick_back.Image
                    stick1.Tag = "0"
                    k = k + 1
                End If
                If i2 Mod 2 = 0 Then

                    wp = wp + 1
                    stick2.Image = Graphics.stick_front.Image
                    stick2.Tag = "1"
                Else
                    stick2.Image = Graphics.stick_back.Image
                    stick2.Tag = "0"
                    k = k + 1
                End If
                If i3 Mod 2 = 0 Then

                    wp = wp + 1
                    stick3.Tag = "1"
                    stick3.Image = Graphics.stick_front.Image

                Else

                    stick3.Image = Graphics.stick_back.Image
                    stick3.Tag = "0"
                    k = k + 1
                End If

                If i4 Mod 2 = 0 Then

                    wp = wp + 1
                    stick4.Image = Graphics.stick_front.Image
                    stick4.Tag = "1"
                Else

                    stick4.Image = Graphics.stick_back.Image
                    stick4.Tag = "0"
                    k = k + 1
                End If
                'bepaal de worp
                If k = 1 Then
                    ' Scoring by number of backs: one back scores 2, four backs score 8 and four
                    ' fronts (no backs) score 12. Two or three backs score 0.
                    wz = 2
                ElseIf k = 4 Then
                    wz = 8
                ElseIf wp = 4 Then
                    wz = 12
                Else
                    wz = 0
                    ' ZeroCount is not a local variable, so it keeps its value between clicks. A
                    ' nonzero throw does not reset it, so it counts zero throws until one of the
                    ' branches below sets it back to 0.
                    ZeroCount = ZeroCount + 1
                End If

                ' Only the Else branch leaves the loop; every other branch throws again. Trace: a
                ' zero takes ZeroCount from 1 to 2, so both flags are set and the sticks are
                ' thrown again. A nonzero rethrow then exits with that score. A zero rethrow
                ' clears ZeroBool and throws again. If that throw is also zero, the ZerosAfterWork
                ' branch clears everything and throws a last time, and that throw exits even if it
                ' scores 0.
                If ZeroCount = 2 Then
                    ZeroCount = 0
                    ZeroBool = True
                    ZerosAfterWork = True
                ElseIf ZeroBool And wz = 0 Then
                    ZeroCount = 0
                    ZeroBool = False

                ElseIf ZerosAfterWork And wz = 0 Then
                    ZeroCount = 0
                    ZeroBool = False
                    ZerosAfterWork = False
                Else
                    Exit Do
                End If
            Loop
            ' Shows the final score and repaints before the move is processed.
            lbl_score.Text = wz.ToString
            Application.DoEvents()

            ' The guard is cleared before ProcessThrow, so any clicks handled while ProcessThrow
            ' runs are not blocked by it.
            DiceClickBeingProcessed = False

            'process move
            ProcessThrow(wz)
        End If

    End Sub

    ''' <summary>
    ''' This square and every square below share one event pattern: each handler forwards to the
    ''' matching DoBoard routine, so behaviour is changed there, not in each square's handler.
    ''' </summary>
    Private Sub c_s22_g34_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s22_g34.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s22_g34_DragEnter(sender As Object, e As DragEventArgs) Handles c_s22_g34.DragEnter
        ' Assigning sender to a PictureBox throws InvalidCastException if it is not one.
        Dim Target As PictureBox = sender
        ' The square receives the same object both as sender and as the typed Target.
        DoBoardDragEnter(sender, e, Target)
    End Sub


    ''' <summary>
    ''' Source is the PictureBox carried in the drag data, and Target is the square that got the
    ''' drop. GetData returns Nothing when the data holds no PictureBox.
    ''' </summary>
    Private Sub c_s22_g34_DragDrop(sender As Object, e As DragEventArgs) Handles c_s22_g34.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender

        ' Source can be Nothing here, so DoBoardDragDrop gets whatever GetData returned without
        ' any check.
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s22_g34_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s22_g34.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s22_g34_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s22_g34.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Same forwarding as the first square, to the same shared routines.
    ''' </summary>
    Private Sub c_s23_g35_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s23_g35.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    ''' <summary>
    ''' Same cast of sender to PictureBox as the first square's DragEnter.
    ''' </summary>
    Private Sub c_s23_g35_DragEnter(sender As Object, e As DragEventArgs) Handles c_s23_g35.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s23_g35_DragDrop(sender As Object, e As DragEventArgs) Handles c_s23_g35.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender

        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s23_g35_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s23_g35.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s23_g35_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s23_g35.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Each square's handlers differ only in the control named in their Handles clause.
    ''' </summary>
    Private Sub c_s24_g36_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s24_g36.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    Private Sub c_s24_g36_DragEnter(sender As Object, e As DragEventArgs) Handles c_s24_g36.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s24_g36_DragDrop(sender As Object, e As DragEventArgs) Handles c_s24_g36.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender

        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s24_g36_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s24_g36.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s24_g36_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s24_g36.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Same five-handler forwarding pattern.
    ''' </summary>
    Private Sub c_s14_g26_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s14_g26.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    Private Sub c_s14_g26_DragEnter(sender As Object, e As DragEventArgs) Handles c_s14_g26.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s14_g26_DragDrop(sender As Object, e As DragEventArgs) Handles c_s14_g26.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s14_g26_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s14_g26.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s14_g26_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s14_g26.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Same five-handler forwarding pattern.
    ''' </summary>
    Private Sub c_s15_g27_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s15_g27.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    Private Sub c_s15_g27_DragEnter(sender As Object, e As DragEventArgs) Handles c_s15_g27.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s15_g27_DragDrop(sender As Object, e As DragEventArgs) Handles c_s15_g27.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s15_g27_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s15_g27.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s15_g27_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s15_g27.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Same five-handler forwarding pattern.
    ''' </summary>
    Private Sub c_s16_g28_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s16_g28.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    Private Sub c_s16_g28_DragEnter(sender As Object, e As DragEventArgs) Handles c_s16_g28.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s16_g28_DragDrop(sender As Object, e As DragEventArgs) Handles c_s16_g28.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender

        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s16_g28_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s16_g28.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s16_g28_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s16_g28.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Same five-handler forwarding pattern.
    ''' </summary>
    Private Sub c_s17_g29_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s17_g29.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    Private Sub c_s17_g29_DragEnter(sender As Object, e As DragEventArgs) Handles c_s17_g29.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s17_g29_DragDrop(sender As Object, e As DragEventArgs) Handles c_s17_g29.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender

        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s17_g29_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s17_g29.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s17_g29_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s17_g29.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Same five-handler forwarding pattern.
    ''' </summary>
    Private Sub c_s18_g30_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s18_g30.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    Private Sub c_s18_g30_DragEnter(sender As Object, e As DragEventArgs) Handles c_s18_g30.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s18_g30_DragDrop(sender As Object, e As DragEventArgs) Handles c_s18_g30.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender

        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s18_g30_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s18_g30.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s18_g30_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s18_g30.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' Same five-handler forwarding pattern.
    ''' </summary>
    Private Sub c_s19_g31_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s19_g31.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    Private Sub c_s19_g31_DragEnter(sender As Object, e As DragEventArgs) Handles c_s19_g31.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub


    Private Sub c_s19_g31_DragDrop(sender As Object, e As DragEventArgs) Handles c_s19_g31.DragDrop
        Dim Source, Target As PictureBox
        Source = e.Data.GetData(GetType(PictureBox))
        Target = sender

        DoBoardDragDrop(sender, e, Source, Target)
    End Sub


    Private Sub c_s19_g31_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s19_g31.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub


    Private Sub c_s19_g31_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s19_g31.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub


    ''' <summary>
    ''' MouseUp on this square is forwarded like on the others.
    ''' </summary>
    Private Sub c_s20_g32_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s20_g32.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub


    ''' <summary>
    ''' DragEnter on this square uses the same cast of sender to PictureBox, then forwards to
    ''' DoBoardDragEnter.
    ''' </summary>
    Private Sub c_s20_g32_DragEnter(sender As Object, e As DragEventArgs) Handles c_s20_g32.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

End Class
