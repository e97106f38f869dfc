''' <summary>
''' Checks the first start with no saved settings: White to move, 64 moves available, the default
''' buttons checked, and a square with an image for every cell A1 to H8.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensTheBoardWithWhiteToMoveAndTheButtonsFromTheSettings()
        Assert.Equal({"64", "Player White select and make your move:", "rb_man_to_man", "rb_noticable_delay", "rb_slow"}, UI.AtStart.OrderBy(Function(s) s))
        UI.Run(Sub()
                   ' Squares are told from other picture boxes by their two-character tag.
                   Dim Squares = UI.Main.Controls.OfType(Of PictureBox)().Where(Function(p) Len(p.Tag) = 2).ToList()
                   Dim Board = From Letter In "ABCDEFGH" From Digit In "12345678" Select CStr(Letter & Digit)
                   Assert.Equal(Board, Squares.Select(Function(p) CStr(p.Tag)).OrderBy(Function(t) t))
                   Assert.All(Squares, Sub(p) Assert.NotNull(p.Image))
               End Sub)
    End Sub
End Class
