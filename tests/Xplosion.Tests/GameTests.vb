Imports Xplosion.GameState

''' <summary>Auto play, New Game and leaving the program.</summary>
Public Class GameTests

    ''' <summary>
    ''' Mister Random plays both sides here, and answering No to the closing question leaves the
    ''' finished board in place for the checks below.
    ''' </summary>
    <Fact>
    Public Sub AutoPlayRunsComputerAgainstComputerUntilAWinner()
        UI.NewGame(UI.Main.rb_mister_random)
        ' Answering runs the click, answers each box with the responders in turn and returns every
        ' box shown as its title, a colon and its text.
        Dim Shown = UI.Answering(Sub() UI.Main.btn_demo.PerformClick(), UI.Click("No"))
        Assert.Single(Shown)
        Assert.Matches("^Game Over: Player (Wit|Zwart) has won!" & vbLf & "Auto Play Again\?$", Shown(0))
        UI.Run(Sub()
                   ' Xor holds only when exactly one colour has no stones left, which is how the
                   ' game ended.
                   Assert.True(AantalWit() = 0 Xor AantalZwart() = 0)
                   Assert.False(UI.Main.play_group.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub AutoPlayIsRefusedForPersonToPersonAndAsksBeforeAbandoningAGame()
        UI.NewGame(UI.Main.rb_man_to_man)
        ' Person to person is refused at once with a single OK box.
        Assert.Equal({"Sorry: Cannot autoplay Person to Person, only computer vs computer."}, UI.Answering(Sub() UI.Main.btn_demo.PerformClick(), UI.Click("OK")))
        UI.NewGame(UI.Main.rb_mister_cheat)
        UI.Run(Sub() UI.Play("A1"))
        ' Once a move is on the board, autoplay asks first, and No must leave the game as it is.
        Assert.Equal({"Game interrupted by User: Do you wish to abandon the current game?"}, UI.Answering(Sub() UI.Main.btn_demo.PerformClick(), UI.Click("No")))
        UI.Run(Sub()
                   Assert.False(Autoplay)
                   ' UI.Field gives the owner and the value of a square, so one white stone on A1
                   ' reads Wit 1.
                   Assert.Equal("Wit 1", UI.Field("A1"))
               End Sub)
    End Sub

    <Fact>
    Public Sub NewGameAsksWhenAGameIsRunningThenResetsTheBoard()
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub() UI.Play("A1"))
        ' One White move makes the game count as running, so New Game asks before resetting.
        Assert.Equal({"Game interrupted by user: Realy stop current game and reset board?"}, UI.Answering(Sub() UI.Main.btn_new_game.PerformClick(), UI.Click("No")))
        UI.Run(Sub() Assert.Equal("Wit 1", UI.Field("A1")))
        ' Yes must show no further box after the question.
        Assert.Single(UI.Answering(Sub() UI.Main.btn_new_game.PerformClick(), UI.Click("Yes")))
        UI.Run(Sub()
                   Assert.Equal("Geen 0", UI.Field("A1"))
                   Assert.Equal({"", "", "Player White select and make your move:"}, {UI.Main.txt_white.Text, UI.Main.txt_white_count.Text, UI.Main.play_group.Text})
                   Assert.Equal("Wit", CurrentPlayer)
                   Assert.False(GameInProgress)
                   ' Black no longer waits: choosing a computer now makes no move.
                   UI.Main.rb_mister_random.Checked = True
                   Assert.Equal(0, AantalWit() + AantalZwart())
               End Sub)
    End Sub

    <Fact>
    Public Sub LeavingAsksWhenAGameIsRunningAndSavesTheSettings()
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub() UI.Play("A1"))
        Assert.Equal({"Game interrupted by User: Do you whish to abandon the current game?"}, UI.Answering(Sub() UI.Main.ExitToolStripMenuItem1.PerformClick(), UI.Click("No")))
        Dim Closes As New List(Of Boolean)
        ' Keep runs after any handler added before it and notes whether those let the close go on.
        Dim Keep As System.ComponentModel.CancelEventHandler = Sub(sender, e)
                                                                   Closes.Add(Not e.Cancel)
                                                                   ' The test keeps the window, which the other tests use.
                                                                   e.Cancel = True
                                                               End Sub
        UI.Run(Sub()
                   AddHandler UI.Main.Closing, Keep
                   ' A setting changed before leaving shows whether Yes saved the settings.
                   Global.Xplosion.My.Settings.SleepTime = "500"
               End Sub)
        Try
            Assert.Single(UI.Answering(Sub() UI.Main.Close(), UI.Click("No")))
            Assert.Single(UI.Answering(Sub() UI.Main.Close(), UI.Click("Yes")))
        Finally
            UI.Run(Sub() RemoveHandler UI.Main.Closing, Keep)
        End Try
        ' No must cancel the first close, and Yes must let the second go on.
        Assert.Equal({False, True}, Closes)
        ' A fresh settings object reads what was stored, so 500 here proves the save.
        UI.Run(Sub() Assert.Equal("500", New Global.Xplosion.My.MySettings().SleepTime))
    End Sub
End Class
