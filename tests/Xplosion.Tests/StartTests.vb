Public Class StartTests

    <Fact>
    Public Sub StartOpensTheBoardWithWhiteToMove()
        UI.Run(Sub()
                   Dim Squares = UI.Main.Controls.OfType(Of PictureBox)().Where(Function(p) Len(p.Tag) = 2).Select(Function(p) CStr(p.Tag)).OrderBy(Function(t) t).ToList()
                   Assert.Equal(64, Squares.Count)
                   Assert.Equal("A1", Squares.First())
                   Assert.Equal("H8", Squares.Last())
                   Assert.True(Squares.All(Function(t) UI.Main.Controls.OfType(Of PictureBox)().First(Function(p) CStr(p.Tag) = t).Image IsNot Nothing))
                   Assert.Equal("Wit", Global.Xplosion.GameState.CurrentPlayer)
                   Assert.Equal("Player White select and make your move:", UI.Main.play_group.Text)
                   Assert.Equal(64, UI.Main.cmbselectveld.Items.Count)
                   Assert.True(UI.Main.rb_man_to_man.Checked)
                   Assert.True(UI.Main.rb_noticable_delay.Checked)
                   Assert.True(UI.Main.rb_slow.Checked)
               End Sub)
    End Sub
End Class
