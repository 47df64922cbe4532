' Sends mouse and drag-and-drop events from many board squares, each handled as a PictureBox, into
' a few shared routines so that the squares share one behaviour. Each handler is bound to a single
' control by its Handles clause and does nothing except pass the event on. MouseDown, MouseMove
' and MouseUp go to DoBoardMouseDown, DoBoardMouseMove and DoBoardMouseUp. DragEnter goes to
' DoBoardDragEnter with the square as target. DragDrop goes to DoBoardDragDrop with the dragged
' PictureBox, read from the drag data, as source. Once a drag is under way, Windows Forms raises
' DragEnter and then DragDrop on the square under the pointer, so the shared routines see the
' events in that order.
Partial Public Class MainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Raised on this square when a drag is released over it. The handler works out which
    ''' PictureBox was dragged and which square received it, then passes both to DoBoardDragDrop.
    ''' </summary>
    Private Sub c_s20_g32_DragDrop(sender As Object, e As DragEventArgs) Handles c_s20_g32.DragDrop
        ' GetData(Type) looks up the format named by the type's full name. It yields Nothing when
        ' the drag carries no PictureBox, for example data dragged in from another program, so
        ' Source can be Nothing here. Assigning the returned Object straight to a PictureBox
        ' depends on Option Strict being off. Data of another type raises InvalidCastException.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        ' sender is the control named in the Handles clause, so this narrowing succeeds as long as
        ' that control is a PictureBox.
        Dim Target As PictureBox = sender
        ' sender and Target are the same object passed under two types, so the shared routine can
        ' use either without another cast. Source and Target are the same square when the drag
        ' ends where it started and that square accepts drops.
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    ''' <summary>
    ''' MouseMove is raised again and again while the pointer moves over this square, even when no
    ''' button is held. The shared routine therefore gets a steady stream of calls, and e.Button
    ''' tells it which buttons, if any, are down.
    ''' </summary>
    Private Sub c_s20_g32_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s20_g32.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' MouseDown comes first in a click sequence on this square. e.X and e.Y are measured from the
    ''' square's own client area, not from the form.
    ''' </summary>
    Private Sub c_s20_g32_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s20_g32.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' MouseUp ends a click sequence on this square, and e.Button names the button that was
    ''' released.
    ''' </summary>
    Private Sub c_s21_g33_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s21_g33.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' DragEnter and DragDrop are raised only on a control whose AllowDrop is True. If e.Effect is
    ''' still DragDropEffects.None after DragEnter and DragOver processing, releasing the button
    ''' over this square raises no DragDrop.
    ''' </summary>
    Private Sub c_s21_g33_DragEnter(sender As Object, e As DragEventArgs) Handles c_s21_g33.DragEnter
        Dim Target As PictureBox = sender
        ' e is passed on so the shared routine can read e.Data and set e.Effect. Target tells it
        ' which square the drag has just entered.
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s21_g33_DragDrop(sender As Object, e As DragEventArgs) Handles c_s21_g33.DragDrop
        ' DragEventArgs.X and Y are screen coordinates, unlike the client coordinates in
        ' MouseEventArgs. Any position taken from e in the shared drop routine must go through
        ' PointToClient to be relative to this square.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s21_g33_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s21_g33.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s21_g33_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s21_g33.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' A Handles clause needs its control to be a WithEvents field of MainFrm. Renaming or removing
    ''' c_s13_g25 on the form stops this file from compiling.
    ''' </summary>
    Private Sub c_s13_g25_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s13_g25.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Target is read from sender rather than from a field, so the same body works for every
    ''' square. Copying it for a new square only means changing the method name and the Handles
    ''' clause.
    ''' </summary>
    Private Sub c_s13_g25_DragEnter(sender As Object, e As DragEventArgs) Handles c_s13_g25.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s13_g25_DragDrop(sender As Object, e As DragEventArgs) Handles c_s13_g25.DragDrop
        ' When Source is Nothing, it is passed on unchanged, because this handler does no check.
        ' Any test for a drop without a PictureBox happens in DoBoardDragDrop.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s13_g25_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s13_g25.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s13_g25_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s13_g25.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' A square with no handler for one of these events never reaches the matching shared routine
    ''' for that event.
    ''' </summary>
    Private Sub c_s27_g15_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s27_g15.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s27_g15_DragEnter(sender As Object, e As DragEventArgs) Handles c_s27_g15.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s27_g15_DragDrop(sender As Object, e As DragEventArgs) Handles c_s27_g15.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s27_g15_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s27_g15.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' Each square passes MouseDown with itself as sender, so the shared routine can tell which
    ''' square was pressed from sender alone.
    ''' </summary>
    Private Sub c_s27_g15_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s27_g15.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s26_g14_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s26_g14.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s26_g14_DragEnter(sender As Object, e As DragEventArgs) Handles c_s26_g14.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s26_g14_DragDrop(sender As Object, e As DragEventArgs) Handles c_s26_g14.DragDrop
        ' GetData is called again on every drop, so this code keeps nothing about the dragged
        ' PictureBox between drags.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s26_g14_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s26_g14.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s26_g14_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s26_g14.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s25_g13_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s25_g13.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' These handlers keep no state, so the order in which the squares' handlers are declared has
    ''' no effect on behaviour.
    ''' </summary>
    Private Sub c_s25_g13_DragEnter(sender As Object, e As DragEventArgs) Handles c_s25_g13.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s25_g13_DragDrop(sender As Object, e As DragEventArgs) Handles c_s25_g13.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s25_g13_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s25_g13.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s25_g13_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s25_g13.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s35_g23_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s35_g23.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s35_g23_DragEnter(sender As Object, e As DragEventArgs) Handles c_s35_g23.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s35_g23_DragDrop(sender As Object, e As DragEventArgs) Handles c_s35_g23.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    ''' <summary>
    ''' While a button is held after MouseDown here, this square keeps the mouse capture, so
    ''' MouseMove keeps arriving with coordinates outside its bounds. On a square 60 pixels wide, a
    ''' pointer 15 pixels past the right edge reports e.X = 75.
    ''' </summary>
    Private Sub c_s35_g23_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s35_g23.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s35_g23_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s35_g23.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s34_g22_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s34_g22.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Only DragEnter is forwarded, not DragOver. The shared routine sees the moment the pointer
    ''' crosses into this square, not each movement inside it.
    ''' </summary>
    Private Sub c_s34_g22_DragEnter(sender As Object, e As DragEventArgs) Handles c_s34_g22.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s34_g22_DragDrop(sender As Object, e As DragEventArgs) Handles c_s34_g22.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s34_g22_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s34_g22.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    ''' <summary>
    ''' e.Clicks is 2 on the second press of a double-click, so the shared routine can tell a
    ''' double-click from a single press without a separate handler.
    ''' </summary>
    Private Sub c_s34_g22_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s34_g22.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s33_g21_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s33_g21.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s33_g21_DragEnter(sender As Object, e As DragEventArgs) Handles c_s33_g21.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s33_g21_DragDrop(sender As Object, e As DragEventArgs) Handles c_s33_g21.DragDrop
        ' e also carries AllowedEffect and KeyState. DoBoardDragDrop can see which effects the
        ' drag source allowed and which modifier keys were down at release.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s33_g21_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s33_g21.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s33_g21_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s33_g21.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s32_g20_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s32_g20.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s32_g20_DragEnter(sender As Object, e As DragEventArgs) Handles c_s32_g20.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s32_g20_DragDrop(sender As Object, e As DragEventArgs) Handles c_s32_g20.DragDrop
        ' DragDrop is raised once per drag, on the square under the pointer at release, so at most
        ' one square's handler runs for a given drag.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s32_g20_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s32_g20.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s32_g20_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s32_g20.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s31_g19_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s31_g19.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' The e passed here holds the same drag data object that a later DragDrop on this square reads
    ''' Source from. A check made on e.Data at this point therefore describes the drop too.
    ''' </summary>
    Private Sub c_s31_g19_DragEnter(sender As Object, e As DragEventArgs) Handles c_s31_g19.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s31_g19_DragDrop(sender As Object, e As DragEventArgs) Handles c_s31_g19.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s31_g19_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s31_g19.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s31_g19_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s31_g19.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s30_g18_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s30_g18.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s30_g18_DragEnter(sender As Object, e As DragEventArgs) Handles c_s30_g18.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    ''' <summary>
    ''' Pressing Escape during a drag cancels it by default, and then no DragDrop reaches this
    ''' square.
    ''' </summary>
    Private Sub c_s30_g18_DragDrop(sender As Object, e As DragEventArgs) Handles c_s30_g18.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s30_g18_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s30_g18.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s30_g18_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s30_g18.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s29_g17_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s29_g17.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s29_g17_DragEnter(sender As Object, e As DragEventArgs) Handles c_s29_g17.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s29_g17_DragDrop(sender As Object, e As DragEventArgs) Handles c_s29_g17.DragDrop
        ' For example, a drag started from c_s28_g16 and released over c_s29_g17 reaches
        ' DoBoardDragDrop with Target = c_s29_g17. Source is c_s28_g16 if that PictureBox was put
        ' into the drag data.
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s29_g17_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s29_g17.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s29_g17_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s29_g17.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s28_g16_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s28_g16.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s28_g16_DragEnter(sender As Object, e As DragEventArgs) Handles c_s28_g16.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    ''' <summary>
    ''' Source comes from the drag data, not from whichever square last raised MouseDown. A drag
    ''' begun anywhere still arrives with its own PictureBox.
    ''' </summary>
    Private Sub c_s28_g16_DragDrop(sender As Object, e As DragEventArgs) Handles c_s28_g16.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s28_g16_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s28_g16.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s28_g16_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s28_g16.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Windows Forms raises these events one at a time on the UI thread, so the shared routines
    ''' never run at the same time for two squares.
    ''' </summary>
    Private Sub c_s36_g24_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s36_g24.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s36_g24_DragEnter(sender As Object, e As DragEventArgs) Handles c_s36_g24.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s36_g24_DragDrop(sender As Object, e As DragEventArgs) Handles c_s36_g24.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s36_g24_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s36_g24.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s36_g24_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s36_g24.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' Because the pressed square holds the mouse capture, MouseUp is raised on the square that got
    ''' MouseDown, even when the button is released over a different square.
    ''' </summary>
    Private Sub c_s03_g39_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s03_g39.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s03_g39_DragEnter(sender As Object, e As DragEventArgs) Handles c_s03_g39.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s03_g39_DragDrop(sender As Object, e As DragEventArgs) Handles c_s03_g39.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s03_g39_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s03_g39.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s03_g39_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s03_g39.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s02_g38_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s02_g38.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s02_g38_DragEnter(sender As Object, e As DragEventArgs) Handles c_s02_g38.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s02_g38_DragDrop(sender As Object, e As DragEventArgs) Handles c_s02_g38.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s02_g38_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s02_g38.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s02_g38_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s02_g38.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s01_g37_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s01_g37.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s01_g37_DragEnter(sender As Object, e As DragEventArgs) Handles c_s01_g37.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    ''' <summary>
    ''' Source is read before DoBoardDragDrop is entered. If the GetData conversion throws, the
    ''' shared routine is not called for this drop.
    ''' </summary>
    Private Sub c_s01_g37_DragDrop(sender As Object, e As DragEventArgs) Handles c_s01_g37.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s01_g37_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s01_g37.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s01_g37_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s01_g37.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s11_g47_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s11_g47.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s11_g47_DragEnter(sender As Object, e As DragEventArgs) Handles c_s11_g47.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s11_g47_DragDrop(sender As Object, e As DragEventArgs) Handles c_s11_g47.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s11_g47_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s11_g47.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s11_g47_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s11_g47.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s10_g46_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s10_g46.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Target is typed as PictureBox, so DoBoardDragEnter can use PictureBox members without
    ''' casting sender again.
    ''' </summary>
    Private Sub c_s10_g46_DragEnter(sender As Object, e As DragEventArgs) Handles c_s10_g46.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s10_g46_DragDrop(sender As Object, e As DragEventArgs) Handles c_s10_g46.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s10_g46_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s10_g46.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s10_g46_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s10_g46.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    Private Sub c_s09_g45_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s09_g45.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s09_g45_DragEnter(sender As Object, e As DragEventArgs) Handles c_s09_g45.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s09_g45_DragDrop(sender As Object, e As DragEventArgs) Handles c_s09_g45.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s09_g45_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s09_g45.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s09_g45_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s09_g45.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' The MouseEventArgs is passed on as raised, so e.X and e.Y give the release point measured
    ''' from c_s08_g44.
    ''' </summary>
    Private Sub c_s08_g44_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s08_g44.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    Private Sub c_s08_g44_DragEnter(sender As Object, e As DragEventArgs) Handles c_s08_g44.DragEnter
        Dim Target As PictureBox = sender
        DoBoardDragEnter(sender, e, Target)
    End Sub

    Private Sub c_s08_g44_DragDrop(sender As Object, e As DragEventArgs) Handles c_s08_g44.DragDrop
        Dim Source As PictureBox = e.Data.GetData(GetType(PictureBox))
        Dim Target As PictureBox = sender
        DoBoardDragDrop(sender, e, Source, Target)
    End Sub

    Private Sub c_s08_g44_MouseMove(sender As Object, e As MouseEventArgs) Handles c_s08_g44.MouseMove
        DoBoardMouseMove(sender, e)
    End Sub

    Private Sub c_s08_g44_MouseDown(sender As Object, e As MouseEventArgs) Handles c_s08_g44.MouseDown
        DoBoardMouseDown(sender, e)
    End Sub

    ''' <summary>
    ''' The last handlers in the class keep the same one-line pattern, so all square behaviour stays
    ''' in the shared routines.
    ''' </summary>
    Private Sub c_s07_g43_MouseUp(sender As Object, e As MouseEventArgs) Handles c_s07_g43.MouseUp
        DoBoardMouseUp(sender, e)
    End Sub

    ''' <summary>
    ''' Entering c_s07_g43 during a drag reports this square as Target. Whether it then accepts the
    ''' drop depends on the e.Effect left after this call.
    ''' </summary>
    Private Sub c_s07_g43_DragEnter(sender As Object, e As DragEventArgs) Handles c_s07_g43.DragEnter
        Dim Target As PictureBox = sender
        ' Target and sender both refer to c_s07_g43. Target is the one the shared routine can use
        ' as a PictureBox directly.
        DoBoardDragEnter(sender, e, Target)
    End Sub

End Class
