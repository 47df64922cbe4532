''' <summary>
''' The Help menu: routes, about Tablan, about Professor Finkel and Finkel's article.
''' </summary>
<Collection("Program")>
Public Class HelpTests

    <Fact>
    Public Sub Routes_opens_beside_the_board_with_its_picture()
        ' No dialog handlers are queued, so Routes must open without a modal window; any modal one
        ' would be counted as unexpected and fail the run.
        Play(Sub()
                 Board.ShowRoutesToolStripMenuItem.PerformClick()
                 Dim routes = Global.Tablan.My.Forms.Routes
                 Assert.True(routes.Visible)
                 Assert.NotNull(routes.pic_routes.Image)
                 ' A modal window would disable the board, so an enabled board shows Routes opened
                 ' beside it.
                 Assert.True(Board.Enabled)
                 ' All tests share one running program, so the window is closed rather than left
                 ' open for later tests.
                 routes.Close()
             End Sub)
    End Sub

    <Fact>
    Public Sub About_Tablan_shows_the_program_title_version_and_description()
        Play(Sub() Board.AboutTablanToolStripMenuItem.PerformClick(),
             Sub(dialog)
                 Dim about = DirectCast(dialog, frmAbout)
                 Dim info = Global.Tablan.My.Application.Info
                 ' The version label must read "Version " followed by the full ToString of the
                 ' application's version.
                 Assert.Equal({info.Title, "Version " & info.Version.ToString, info.Description},
                              {about.lbl_title.Text, about.lbl_version.Text, about.lbl_description.Text})
                 about.btn_ok.PerformClick()
             End Sub)
    End Sub

    <Fact>
    Public Sub About_Professor_Finkel_opens_and_OK_closes_it()
        Play(Sub() Board.AboutProfessorFinkelToolStripMenuItem.PerformClick(),
             Sub(dialog)
                 DirectCast(dialog, Finkel).btn_ok.PerformClick()
                 Assert.False(dialog.Visible)
             End Sub)
    End Sub

    <Fact>
    Public Sub Finkels_article_missing_from_the_program_folder_is_reported()
        ' Under the test runner the program folder is the runner's, which holds no tablan.pdf.
        Play(Sub()
                 Board.ProfessorFinkelsTablanGameToolStripMenuItem.PerformClick()
                 ' Boxes records "title: text", so this title ends in a colon of its own; the
                 ' queued Answer(OK) closes the box.
                 Assert.Equal("The game says:: PDF file not found", Boxes.Single())
             End Sub, Answer(DialogResult.OK))
    End Sub

End Class
