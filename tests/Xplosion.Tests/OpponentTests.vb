Imports Xplosion.GameState

''' <summary>Play against Mister Random, Mister Cheat and Mister TacTics.</summary>
Public Class OpponentTests

    <Fact>
    Public Sub EachComputerOpponentAnswersWhitesMove()
        For Each Computer In {UI.Main.rb_mister_random, UI.Main.rb_mister_cheat, UI.Main.rb_mister_tactics}
            UI.NewGame(Computer)
            UI.Run(Sub()
                       UI.Play("A1")
                       Assert.Equal("Wit", CurrentPlayer)
                       Assert.Equal("1", UI.Main.txt_black_count.Text)
                       Assert.Equal("Zwart 1", UI.Field(UI.Main.txt_black.Text))
                       Assert.Equal("Player White select and make your move:", UI.Main.play_group.Text)
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub SwitchingToCheatOrRandomWhileBlackWaitsMakesBlackMove()
        For Each Computer In {UI.Main.rb_mister_cheat, UI.Main.rb_mister_random}
            UI.NewGame(UI.Main.rb_man_to_man)
            UI.Run(Sub()
                       UI.Play("A1")
                       Assert.Equal("Zwart", CurrentPlayer)
                       Computer.Checked = True
                       Assert.Equal("Wit", CurrentPlayer)
                       Assert.Equal("1", UI.Main.txt_black_count.Text)
                       ' White plays on with the mouse.
                       UI.Mouse("A1", "OnMouseEnter", EventArgs.Empty)
                       Assert.True(UI.Main.focuskader.Visible)
                       UI.Mouse("A1", "OnMouseLeave", EventArgs.Empty)
                   End Sub)
        Next
    End Sub
End Class
