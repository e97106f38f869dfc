Imports Xplosion.GameState

''' <summary>Person to Person play with the "Available moves" list and the "Move to .." button.</summary>
Public Class PlayTests

    <Fact>
    Public Sub MovesSwapTurnsCaptureAndWinThenPlayAgainResets()
        ' NewGame leaves the board empty with White to move, so A1 is the first stone.
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub()
                   UI.Main.cmbselectveld.SelectedItem = "A1"
                   Assert.Equal("Move to A1", UI.Main.btn_make_move.Text)
                   UI.Main.btn_make_move.PerformClick()
                   Assert.Equal("A1", UI.Main.txt_white.Text)
                   Assert.Equal("1", UI.Main.txt_white_count.Text)
                   Assert.Equal("Zwart", CurrentPlayer)
                   Assert.Equal("Player Black select and make your move:", UI.Main.play_group.Text)
                   ' Black may pick any square but White's A1: 64 - 1 = 63.
                   Assert.Equal(63, UI.Main.cmbselectveld.Items.Count)
                   UI.Play("A2")
                   Assert.Equal("A2", UI.Main.txt_black.Text)
                   Assert.Equal("1", UI.Main.txt_black_count.Text)
                   Assert.Equal("Wit", CurrentPlayer)
               End Sub)
        ' A1 reaches its capacity of 2 and explodes into A2 and B1: Black's only square is taken.
        Assert.Equal({"Game Over: Player Wit has won!" & vbLf & "Play Again?"}, UI.Answering(Sub() UI.Play("A1"), UI.Click("Yes")))
        ' Answering Yes starts again: White to move, the move boxes empty, A2 emptied and all 64
        ' squares available.
        UI.Run(Sub()
                   Assert.Equal("Wit", CurrentPlayer)
                   Assert.Equal("", UI.Main.txt_white.Text)
                   Assert.Equal("Geen 0", UI.Field("A2"))
                   Assert.Equal(64, UI.Main.cmbselectveld.Items.Count)
                   Assert.True(UI.Main.btn_make_move.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub DecliningPlayAgainStopsPlay()
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub() UI.Play("A1", "A2"))
        ' Only the game-over question opens; No leaves the final board, where A2 took Black's
        ' stone and the one from A1: "Wit 2".
        Assert.Single(UI.Answering(Sub() UI.Play("A1"), UI.Click("No")))
        UI.Run(Sub()
                   Assert.Equal("Wit 2", UI.Field("A2"))
                   Assert.False(UI.Main.play_group.Enabled)
                   Assert.False(GameInProgress)
               End Sub)
    End Sub

    <Fact>
    Public Sub AnExplosionThatFillsANeighbourSetsOffAChain()
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub()
                   ' Before Black's first move a full square does not explode.
                   UI.Play("A1", "H8", "A2", "H7", "A2", "H6")
                   ' White has two stones on A2, one short of the three it holds before exploding.
                   Assert.Equal("Wit 2", UI.Field("A2"))
                   ' A1 reaches 2 and sends one stone each to A2 and B1; A2 reaches 3 and sends
                   ' one each to A1, A3 and B2, leaving A1 1, A2 0, A3 1 and B2 1.
                   UI.Play("A1")
                   Assert.Equal("Wit 1", UI.Field("A1"))
                   Assert.Equal("Geen 0", UI.Field("A2"))
                   Assert.Equal("Wit 1", UI.Field("A3"))
                   Assert.Equal("Wit 1", UI.Field("B2"))
                   Assert.Equal("Zwart", CurrentPlayer)
               End Sub)
    End Sub
End Class
