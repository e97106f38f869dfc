Imports Xplosion.GameState

''' <summary>Play with the mouse on the board.</summary>
Public Class MouseTests

    ''' <summary>
    ''' A single left press at 20,20, inside the square; the same object serves every left click
    ''' below.
    ''' </summary>
    Private Shared ReadOnly LeftClick As New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0)

    <Fact>
    Public Sub EnteringALegalSquareShowsTheFrameAndALeftClickMovesThere()
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub()
                   ' On an empty board C3 is legal for White, so entering it shows the focus frame
                   ' on that square.
                   UI.Mouse("C3", "OnMouseEnter", EventArgs.Empty)
                   Assert.True(UI.Main.focuskader.Visible)
                   Assert.Equal("C3", UI.Main.focuskader.Parent.Tag)
                   ' The frame lies under the pointer, and the square reports a leave: the frame stays.
                   Cursor.Position = UI.Main.focuskader.Parent.PointToScreen(New Drawing.Point(20, 20))
                   UI.Mouse("C3", "OnMouseLeave", EventArgs.Empty)
                   Assert.True(UI.Main.focuskader.Visible)
                   ' With the frame shown, a left click plays the move at once.
                   UI.Mouse("C3", "OnMouseDown", LeftClick)
                   Assert.Equal("C3", UI.Main.txt_white.Text)
                   ' White now owns C3 with one stone, and the turn has passed to Black.
                   Assert.Equal("Wit 1", UI.Field("C3"))
                   Assert.Equal("Zwart", CurrentPlayer)
                   ' With the pointer moved away, the leave now hides the frame.
                   Cursor.Position = New Drawing.Point(0, 0)
                   UI.Mouse("C3", "OnMouseLeave", EventArgs.Empty)
                   ' Black may not enter White's square: no frame, and a click is refused.
                   UI.Mouse("C3", "OnMouseEnter", EventArgs.Empty)
                   Assert.False(UI.Main.focuskader.Visible)
               End Sub)
        ' The click still reaches the legality check, which refuses a square of the other colour,
        ' so the turn stays with Black.
        Assert.Equal({"Xplosion says: Illegal move"}, UI.Answering(Sub() UI.Mouse("C3", "OnMouseDown", LeftClick), UI.Click("OK")))
        UI.Run(Sub() Assert.Equal("Zwart", CurrentPlayer))
    End Sub

    <Fact>
    Public Sub ARightClickShowsTheFieldPropertiesOfEverySquare()
        UI.NewGame(UI.Main.rb_man_to_man)
        UI.Run(Sub() UI.Play("A1"))
        ' Letters form the outer loop, so the order runs A1 to A8, then B1 and so on, and Shown(i)
        ' belongs to Squares(i).
        Dim Squares = (From Letter In "ABCDEFGH" From Digit In "12345678" Select Letter & Digit).ToList()
        Dim Shown = UI.Answering(Sub()
                                     For Each Square In Squares
                                         UI.Mouse(Square, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 20, 20, 0))
                                     Next
                                 End Sub, Squares.Select(Function(s) UI.Click("OK")).ToArray())
        Assert.Equal(64, Shown.Count)
        ' A1 holds White's one stone, and its maximum is 2.
        Assert.Equal("Field Properties:: Field : A1" & vbLf & "Owner : White" & vbLf & "Current Value : 1" & vbLf & "Maximum Value : 2", Shown(0))
        For i = 1 To 63
            Assert.StartsWith("Field Properties:: Field : " & Squares(i) & vbLf & "Owner : None" & vbLf & "Current Value : 0" & vbLf & "Maximum Value : ", Shown(i))
        Next
        ' The maximum depends on where the square lies: 4 for the inner square D4 and 3 for the
        ' edge square H5.
        Assert.EndsWith("Maximum Value : 4", Shown(Squares.IndexOf("D4")))
        Assert.EndsWith("Maximum Value : 3", Shown(Squares.IndexOf("H5")))
    End Sub
End Class
