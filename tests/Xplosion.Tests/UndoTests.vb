Imports Xplosion.GameState

''' <summary>Undo through the restore-point dialog.</summary>
Public Class UndoTests

    ''' <summary>
    ''' Pick gives an answer for the restore-point dialog: it selects the row with the given number,
    ''' runs the check on the dialog, then clicks Undo or Cancel.
    ''' </summary>
    Private Shared Function Pick(Id As String, Check As Action(Of Global.Xplosion.RollBack), Button As String) As Action(Of Form)
        Return Sub(Box)
                   Dim Dialog = CType(Box, Global.Xplosion.RollBack)
                   Dim Row = Dialog.lv.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = Id)
                   ' Clearing first leaves exactly one row selected.
                   Dialog.lv.SelectedItems.Clear()
                   Row.Selected = True
                   ' Setting Selected raises no click, so the list's mouse click is raised as a
                   ' pointer would, and that is what fills txt_selection.
                   UI.Send(Dialog.lv, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                   Check(Dialog)
                   If Button = "Undo" Then Dialog.btn_undo.PerformClick() Else Dialog.btn_cancel.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub UndoRestoresTheBoardTheMoveBoxesAndTheTurn()
        UI.NewGame(UI.Main.rb_man_to_man)
        ' Three moves make three restore points, listed newest first with the square and the
        ' colour of each move.
        UI.Run(Sub() UI.Play("A1", "H8", "A2"))
        Dim Listed As New List(Of String)
        Dim Shown = UI.Answering(Sub() UI.Main.btn_undo.PerformClick(),
                                 Pick("2", Sub(Dialog)
                                               Listed.AddRange(Dialog.lv.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(2).Text & " " & i.SubItems(3).Text))
                                               Assert.Equal("Restorepoint 2", Dialog.txt_selection.Text)
                                           End Sub, "Undo"),
                                 UI.Click("OK"))
        ' Shown(0) is the restore dialog itself; Shown(1) is the confirmation answered with OK.
        Assert.Equal({"3 A2 White", "2 H8 Black", "1 A1 White"}, Listed)
        Assert.Equal("Restore succesvol: Game has been restored to SavePoint 2", Shown(1))
        UI.Run(Sub()
                   ' CanFocus shows the main form is enabled again once both dialogs have closed.
                   Assert.True(UI.Main.CanFocus)
                   ' Point 2 is the board before the second move: only White's A1, with Black to
                   ' move.
                   Assert.Equal("Wit 1", UI.Field("A1"))
                   Assert.Equal("Geen 0", UI.Field("H8"))
                   Assert.Equal("Geen 0", UI.Field("A2"))
                   Assert.Equal({"A1", "1", "", ""}, {UI.Main.txt_white.Text, UI.Main.txt_white_count.Text, UI.Main.txt_black.Text, UI.Main.txt_black_count.Text})
                   Assert.Equal("Zwart", CurrentPlayer)
               End Sub)
        ' Point 1 now belongs to the game before the restore: it asks first, and Cancel keeps the board.
        Shown = UI.Answering(Sub() UI.Main.btn_undo.PerformClick(), Pick("1", Sub(Dialog) Return, "Undo"),
                             Sub(Box)
                                 ' Cancel answers the warning; the restore dialog is still open,
                                 ' so its Cancel is queued on the message loop through the default
                                 ' instance, after the warning has closed.
                                 UI.Click("Cancel")(Box)
                                 UI.Main.BeginInvoke(Sub() Global.Xplosion.My.MyProject.Forms.RollBack.btn_cancel.PerformClick())
                             End Sub)
        ' Shown(1) is the warning, the second dialog after the restore dialog.
        Assert.StartsWith("Restore says:: This restorepoint (1) belongs to a previous incarnation", Shown(1))
        ' A1 still holds White's single stone, so the cancelled restore left the board as it was.
        UI.Run(Sub() Assert.Equal("Wit 1", UI.Field("A1")))
    End Sub

    <Fact>
    Public Sub UndoInASecondGameRestoresThatGamesBoard()
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub() UI.Play("A1", "A2"))
        ' A new game while one is in progress asks exactly once; Yes starts it.
        Assert.Single(UI.Answering(Sub() UI.Main.btn_new_game.PerformClick(), UI.Click("Yes")))
        UI.Run(Sub() UI.Play("C3", "H8", "C3"))
        UI.Answering(Sub() UI.Main.btn_undo.PerformClick(), Pick("2", Sub(Dialog) Return, "Undo"), UI.Click("OK"))
        ' Point 2 of the second game holds only C3 from its first move; A1 from the first game
        ' stays empty.
        UI.Run(Sub() Assert.Equal({"Wit 1", "Geen 0", "Geen 0"}, {UI.Field("C3"), UI.Field("A1"), UI.Field("H8")}))
    End Sub

    <Fact>
    Public Sub UndoListsAtMostTheLastTwentyMoves()
        UI.NewGame(UI.Main.rb_man_to_man)
        ' 22 moves with at most two stones on any square, so no square fills and nothing explodes.
        UI.Run(Sub() UI.Play("A3", "H3", "A3", "H3", "A5", "H5", "A5", "H5", "A7", "H7", "A7", "H7", "C3", "F3", "C3", "F3", "C5", "F5", "C5", "F5", "C7", "F7"))
        Dim Count As Integer
        UI.Answering(Sub() UI.Main.btn_undo.PerformClick(), Sub(Box)
                                                                 Dim Dialog = CType(Box, Global.Xplosion.RollBack)
                                                                 Count = Dialog.lv.Items.Count
                                                                 ' The newest point, 22, comes first; of the 22
                                                                 ' points only 20 are listed.
                                                                 Assert.Equal("22", Dialog.lv.Items(0).Text)
                                                                 Dialog.btn_cancel.PerformClick()
                                                             End Sub)
        Assert.Equal(20, Count)
        ' Listing fewer points leaves the move counts at 22.
        UI.Run(Sub() Assert.Equal(22, AantalBlackMoves + AantalWhiteMoves))
    End Sub

    <Fact>
    Public Sub UndoSaysSoWhenThereAreNoPointsAndIsRefusedDuringAutoPlay()
        UI.NewGame(UI.Main.rb_man_to_man)
        ' A fresh game has no points, so the only dialog is the notice.
        Assert.Equal({"Xplosion says:: There are no restorepoints present"}, UI.Answering(Sub() UI.Main.btn_undo.PerformClick(), UI.Click("OK")))
        UI.NewGame(UI.Main.rb_mister_random)
        ' The click waits in the message queue until auto play lets the window take it.
        Dim Shown = UI.Answering(Sub()
                                     UI.Main.BeginInvoke(Sub() UI.Main.btn_undo.PerformClick())
                                     UI.Main.btn_demo.PerformClick()
                                 End Sub, UI.Click("OK"), UI.Click("No"))
        ' Shown(0) is the refusal, the first dialog opened; the No answers the next one that
        ' opens.
        Assert.EndsWith(": Restore not available during Autoplay", Shown(0))
    End Sub
End Class
