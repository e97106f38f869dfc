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

    <Fact>
    Public Sub CheatsStonesLeaveEachSquareMarkedAsItsStonesShow()
        ' With CheatBorder 0 Mister Cheat may cheat on his first move: he takes a stone from the
        ' corner A1, or adds a black stone, which lands on an empty square.
        For Game = 1 To 40
            UI.NewGame(UI.Main.rb_mister_cheat)
            UI.Run(Sub()
                       CheatBorder = 0
                       UI.Play("A1")
                       Assert.Empty(From Veld In MatrixPos Where (Veld.Kleur = "Geen") <> (Veld.Waarde = 0) Select Veld.Veld)
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub TacticsChoosesItsBeginSectorsAmongThoseWithoutWhite()
        UI.NewGame(UI.Main.rb_mister_tactics)
        UI.Run(Sub()
                   InitKwadrant()
                   ' White on B3, B6, G3, G7, D1 and D7 leaves one sector (C-E x 2-4) without white.
                   For Each Square In {"B3", "B6", "G3", "G7", "D1", "D7"}
                       MatrixPos(MainMod.MatrixPos4KwadrantMember(Square)).Kleur = "Wit"
                   Next
                   MainMod.UpdateKwadrant()
               End Sub)
        ' Then every sector is a candidate too, and no choice may fail.
        Assert.Empty(UI.Answering(Sub()
                                      For Choice = 1 To 30
                                          BeginSpelVelden1 = ""
                                          MainMod.ChooseTacticsBeginSectoren()
                                      Next
                                  End Sub, Enumerable.Repeat(UI.Click("OK"), 30).ToArray()))
        UI.Run(Sub()
                   ' Without G7 three sectors have no white: F-H x 6-8, F-H x 5-7 and C-E x 2-4.
                   MatrixPos(MainMod.MatrixPos4KwadrantMember("G7")).Kleur = "Geen"
                   MainMod.UpdateKwadrant()
                   Dim WithoutWhite = (From Sector In Kwadrant Where Sector.AantalWit = 0 Select Sector.Velden).ToList()
                   For Choice = 1 To 20
                       ' A first choice, then a new one away from a sector where White is.
                       For Each Earlier In {"", Kwadrant(0).Velden}
                           BeginSpelVelden1 = Earlier
                           BeginSpelVelden2 = Earlier
                           MainMod.ChooseTacticsBeginSectoren()
                           Assert.Contains(BeginSpelVelden1, WithoutWhite)
                           Assert.Contains(BeginSpelVelden2, WithoutWhite)
                       Next
                   Next
               End Sub)
    End Sub
End Class
