Imports Xplosion.GameState

''' <summary>The response delay and Xplosion delay options, and the settings that keep them.</summary>
Public Class OptionTests

    <Fact>
    Public Sub EachDelayOptionSetsItsDelay()
        UI.Run(Sub()
                   ' Each pair is a delay button and the number it should set; the value is
                   ' checked both in GameState and in the saved settings, which keep it as a
                   ' string, hence CStr.
                   For Each Choice In {(UI.Main.rb_very_noticable_delay, 1000), (UI.Main.rb_noticable_delay, 500), (UI.Main.rb_immediate_response, 0)}
                       Choice.Item1.PerformClick()
                       Assert.Equal(Choice.Item2, ResponseTime)
                       Assert.Equal(CStr(Choice.Item2), Global.Xplosion.My.Settings.Response_time)
                   Next
                   ' The speed buttons set SleepTime the same way: very slow 500, slow 250, fast
                   ' 125 and immediate 0, each also saved as a string.
                   For Each Choice In {(UI.Main.rb_very_slow, 500), (UI.Main.rb_slow, 250), (UI.Main.rb_fast, 125), (UI.Main.rb_immediate, 0)}
                       Choice.Item1.PerformClick()
                       Assert.Equal(Choice.Item2, SleepTime)
                       Assert.Equal(CStr(Choice.Item2), Global.Xplosion.My.Settings.SleepTime)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub TheChosenOpponentAndDelaysAreKeptForTheNextStart()
        ' NewGame checks the immediate buttons, so the later clicks on very noticable delay and
        ' fast are real changes from those.
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub()
                   UI.Main.rb_mister_random.PerformClick()
                   UI.Main.rb_very_noticable_delay.PerformClick()
                   UI.Main.rb_fast.PerformClick()
                   ' A new settings object reads what was saved, as the next start does.
                   Dim Saved As New Global.Xplosion.My.MySettings()
                   ' Mister random is saved as "Random", and the two delays as 1000 and 125.
                   Assert.Equal({"Random", "1000", "125"}, {Saved.Opponent, Saved.Response_time, Saved.SleepTime})
               End Sub)
    End Sub
End Class
