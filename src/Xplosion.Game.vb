' Runs the game side of the main form: it shows where a human may click, loads the saved speed,
' opponent and response settings into GameState and the radio buttons, plays each move, and saves
' each setting the user changes. A move target is stored in GameState.Target_Move, then
' btn_make_move_Click raises that square's value, gives it the mover's colour, and resolves
' explosions until the board settles or a winner appears. All game state is shared through
' GameState, and MainMod does the board work. Load calls InitKwadrant and InitBuren, in that
' order, before the first Resetgame.
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows the focus frame and the player's cursor on square p only when a human is to move and
    ''' the square is empty ("Geen") or already holds the mover's colour. It records the verdict in
    ''' GameState.ZetMetMuisToegestaan.
    ''' </summary>
    Private Sub SetDropToegestaanJN(ByVal p As PictureBox)

        If GameState.Autoplay = False Then

            ' White is always a human here, and Black counts as one only in man-to-man mode. Or
            ' evaluates both sides.
            If GameState.WhiteWaiting4Move Or (rb_man_to_man.Checked = True And GameState.BlackWaiting4Move = True) Then

                ' The square's Tag is turned into its index in GameState.MatrixPos.
                Dim PosInMatrix As Long = MainMod.MatrixPos4KwadrantMember(p.Tag)

                ' A CurrentPlayer other than "Zwart" or "Wit" changes nothing.
                Select Case GameState.CurrentPlayer
                    Case "Zwart"
                        If GameState.MatrixPos(PosInMatrix).Kleur = "Zwart" Or GameState.MatrixPos(PosInMatrix).Kleur = "Geen" Then
                            Cursor = GameState.BlackCursor
                            ' The frame is moved into the square at its top-left corner and
                            ' brought to the front, so it draws over the square's image while the
                            ' transparent background lets that image show through.
                            focuskader.Parent = p
                            focuskader.Top = 0
                            focuskader.Left = 0
                            focuskader.BackColor = Color.Transparent
                            focuskader.BringToFront()
                            focuskader.Visible = True

                            GameState.ZetMetMuisToegestaan = True
                        Else
                            focuskader.Visible = False
                            GameState.ZetMetMuisToegestaan = False
                        End If
                    Case "Wit"
                        If GameState.MatrixPos(PosInMatrix).Kleur = "Wit" Or GameState.MatrixPos(PosInMatrix).Kleur = "Geen" Then
                            Cursor = GameState.WhiteCursor
                            focuskader.Parent = p
                            focuskader.Top = 0
                            focuskader.Left = 0
                            focuskader.BackColor = Color.Transparent
                            focuskader.BringToFront()
                            focuskader.Visible = True

                            GameState.ZetMetMuisToegestaan = True

                        Else
                            focuskader.Visible = False
                            GameState.ZetMetMuisToegestaan = False

                        End If
                End Select
            End If

        End If

    End Sub
    ''' <summary>
    ''' The frame lies over the square it marks, so a click on it is handed on to that square's
    ''' own MouseDown handler.
    ''' </summary>
    Private Sub focuskader_MouseDown(sender As Object, e As MouseEventArgs) Handles focuskader.MouseDown
        ' Control.OnMouseDown is protected, so it is reached by reflection. The frame sits at 0,0
        ' inside its parent, so the event's coordinates already match the square's.
        GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(focuskader.Parent, {e})
    End Sub

    ''' <summary>
    ''' Hides the frame once the pointer has left the square it marks. The frame lies over that
    ''' square, so the square also reports a leave when the frame shows under the pointer; hiding
    ''' the frame then would have the square entered and the frame shown again, without end.
    ''' </summary>
    Private Sub HideFocusFrame() Handles focuskader.MouseLeave
        Dim Square As Control = focuskader.Parent
        ' MousePosition is in screen coordinates, so it is converted to the square's client
        ' coordinates before the test.
        If Not Square.ClientRectangle.Contains(Square.PointToClient(MousePosition)) Then focuskader.Visible = False
    End Sub

    Private Sub Xplosion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Application.EnableVisualStyles()
        Application.DoEvents()
        ' KeyPreview lets the form see key presses before the focused control does.
        KeyPreview = True

        ' Button1 is shown only on test runs.
        If GameState.TestRun Then
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If

        Dim BlackIcon As System.Drawing.Icon
        ' Turns the small cursor images into icon handles, so the cursor can show whose turn it
        ' is. Mono takes such a handle for an X cursor that does not exist and floods the window
        ' with errors until it stops answering the mouse, so under Mono the default cursor stays.
        Dim BlackBitmap As New System.Drawing.Bitmap(My.Forms.graphics.black_cursor_small.Image)
        BlackIcon = System.Drawing.Icon.FromHandle(BlackBitmap.GetHicon)
        If Type.GetType("Mono.Runtime") Is Nothing Then GameState.BlackCursor = New Cursor(BlackIcon.Handle)
        Dim WhiteIcon As System.Drawing.Icon
        Dim WhiteBitmap As New System.Drawing.Bitmap(My.Forms.graphics.white_cursor_small.Image)
        WhiteIcon = System.Drawing.Icon.FromHandle(WhiteBitmap.GetHicon)
        If Type.GetType("Mono.Runtime") Is Nothing Then GameState.WhiteCursor = New Cursor(WhiteIcon.Handle)


        ' The settings hold strings. Any value other than "500", "250" or "125", such as "0",
        ' falls to the immediate speed. Checking a radio button here fires its CheckedChanged
        ' handler when the check changes, and that handler writes the same value back.
        Select Case My.Settings.SleepTime
            Case "500"
                GameState.SleepTime = 500
                rb_very_slow.Checked = True
            Case "250"
                GameState.SleepTime = 250
                rb_slow.Checked = True
            Case "125"
                GameState.SleepTime = 125
                rb_fast.Checked = True
            Case Else
                GameState.SleepTime = 0
                rb_immediate.Checked = True
        End Select


        ' There is no Case Else, so an unknown value leaves GameState.Opponent and the buttons as
        ' they were.
        Select Case My.Settings.Opponent
            Case "Human"
                GameState.Opponent = "Human"
                rb_man_to_man.Checked = True
            Case "Cheat"
                GameState.Opponent = "Cheat"
                rb_mister_cheat.Checked = True
            Case "Random"
                GameState.Opponent = "Random"
                rb_mister_random.Checked = True
            Case "Tactics"
                GameState.Opponent = "Tactics"
                rb_mister_tactics.Checked = True
        End Select


        ' Any value other than "1000" or "500" means no delay.
        Select Case My.Settings.Response_time
            Case "1000"
                rb_very_noticable_delay.Checked = True
                GameState.ResponseTime = 1000
            Case "500"
                rb_noticable_delay.Checked = True
                GameState.ResponseTime = 500
            Case Else
                rb_immediate_response.Checked = True
                GameState.ResponseTime = 0
        End Select

        ' The quadrant and neighbour tables are built before Resetgame sets up the board.
        GameState.InitKwadrant()
        GameState.InitBuren()
        MainMod.Resetgame()

        ' The make-move button gets the initial focus.
        btn_make_move.Select()

    End Sub

    Private Sub Xplosion_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' The question is asked only while a game is running. Yes lets the form close, and No or
        ' Cancel keeps it open.
        If GameState.GameInProgress Then
            Dim Msg As String = "Do you whish to abandon the current game?"
            Select Case MsgBox(Msg, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Game interrupted by User")
                Case MsgBoxResult.Yes, MsgBoxResult.Ok
                Case Else
                    ' Cancel the Closing event from closing the form.
                    e.Cancel = True
            End Select
        End If
        ' The settings are saved even when closing is cancelled.
        My.Settings.Save()
    End Sub

    Private Sub btn_new_game_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_new_game.Click

        If GameState.GameInProgress Then

            ' UserInterrupt is raised while the question is open. It is cleared again on No, or on
            ' Yes outside autoplay, but stays True after Yes during autoplay.
            GameState.UserInterrupt = True
            Dim Msg As String = "Realy stop current game and reset board?"
            Dim Result As MsgBoxResult = MsgBox(Msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Game interrupted by user")
            If Result = MsgBoxResult.Yes Then
                If GameState.Autoplay Then
                    GameState.GameInProgress = False
                    GameState.Autoplay = False
                    MainMod.Resetgame()
                Else
                    GameState.GameInProgress = False
                    GameState.Autoplay = False
                    MainMod.Resetgame()
                    GameState.UserInterrupt = False
                End If
            Else
                GameState.UserInterrupt = False
            End If

        Else ' geen game on the go
            ' With no game running, the board is reset at once and all flags are cleared.
            GameState.GameInProgress = False
            GameState.UserInterrupt = False
            GameState.Autoplay = False
            MainMod.Resetgame()
        End If


    End Sub

    Private Sub cmbselectveld_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbselectveld.SelectedIndexChanged

        ' The chosen square's text becomes the move target and the button caption, for example
        ' "Move to " plus that text.
        GameState.Target_Move = cmbselectveld.Text
        btn_make_move.Text = "Move to " + GameState.Target_Move

    End Sub

    Private Sub btn_make_move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_make_move.Click

        Dim PosIndex As Long
        Dim Winnaar As String = "Geen"
        Dim Msg As String = ""
        MainMod.LeegStatus()

        ' MoveInProgress stops a second move from starting while one is still being handled.
        If GameState.MoveInProgress Then Exit Sub


        GameState.MoveInProgress = True
        GameState.GameInProgress = True
        GameState.FirstMoveHasBeenMade = True

        ' A restore point is taken before the board changes, for either player. Only Black's move
        ' sets BlackHasMadeaMove.
        If GameState.CurrentPlayer = "Zwart" Then
            GameState.BlackHasMadeaMove = True
            MainMod.SetRestorePoint()
            GameState.AantalBlackMoves = GameState.AantalBlackMoves + 1
            txt_black_count.Text = GameState.AantalBlackMoves.ToString

        Else
            MainMod.SetRestorePoint()
            GameState.AantalWhiteMoves = GameState.AantalWhiteMoves + 1
            txt_white_count.Text = GameState.AantalWhiteMoves.ToString

        End If
        ' This is a linear search over the 64 cells for the one whose Veld matches the target.
        ' That cell gains one, so a value of 2 becomes 3, and it takes the mover's colour.
        For cnt = 0 To 63
            If GameState.MatrixPos(cnt).Veld = GameState.Target_Move Then

                PosIndex = cnt

                GameState.MatrixPos(cnt).Waarde = GameState.MatrixPos(PosIndex).Waarde + 1
                GameState.MatrixPos(cnt).Kleur = GameState.CurrentPlayer

                Exit For
            End If
        Next


        MainMod.UpdateVeld(PosIndex, GameState.Target_Move)

        Select Case GameState.CurrentPlayer
            Case "Wit" : txt_white.Text = GameState.Target_Move
            Case "Zwart" : txt_black.Text = GameState.Target_Move
        End Select

        ' Explosions are resolved only once Black has moved. Until then each move just hands over
        ' the turn.
        If GameState.BlackHasMadeaMove Then

            ' check4xplosion is called repeatedly while it returns True. The loop stops early when
            ' WeHaveaWinner reports a winner, and Winnaar is then compared with "Geen".
            While MainMod.check4xplosion

                If GameState.UserInterrupt Then MsgBox("in calling check4explosion ondanks user interrupt")

                If MainMod.WeHaveaWinner(Winnaar) Then
                    Exit While
                End If
            End While

            If GameState.BlackHasMadeaMove Then

                If Winnaar <> "Geen" Then

                    ' In autoplay the raw colour is shown. Otherwise NamedWinner gives the
                    ' computer opponent's name.
                    If GameState.Autoplay Then
                        Msg = "Player " + Winnaar + " has won!" + vbLf + "Auto Play Again?"
                    Else
                        Msg = "Player " + NamedWinner(Winnaar) + " has won!" + vbLf + "Play Again?"
                    End If

                    Select Case MsgBox(Msg, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Game Over")
                        Case MsgBoxResult.Yes, MsgBoxResult.Ok

                            ' Yes in autoplay resets the board, clears GameInProgress and starts
                            ' autoplay again.
                            If GameState.Autoplay Then
                                MainMod.Resetgame()
                                GameState.GameInProgress = False
                                MainMod.doAutoplay()

                            Else
                                MainMod.Resetgame()
                            End If
                        Case Else
                            ' No ends the game and disables the play controls.
                            GameState.MoveInProgress = False
                            GameState.GameInProgress = False
                            play_group.Enabled = False

                    End Select

                Else
                    ' With no winner, the turn passes to the other player.
                    MainMod.SwapPlayers()
                End If
            Else
                MainMod.SwapPlayers()
            End If
        Else
            MainMod.SwapPlayers()
        End If
    End Sub

    ''' <summary>
    ''' The computer plays Black when the opponent is not Human, so a black win is named after the
    ''' checked opponent button. Every other case returns the colour unchanged, so "Wit" stays
    ''' "Wit". Winnaar is not modified.
    ''' </summary>
    Private Function NamedWinner(ByRef Winnaar As String) As String
        Dim Naam As String = Winnaar

        If GameState.Opponent <> "Human" And Winnaar = "Zwart" Then
            If rb_mister_tactics.Checked Then
                Naam = "Mister Tactics"
            ElseIf rb_mister_random.Checked Then
                Naam = "Mister Random"
            ElseIf rb_mister_cheat.Checked Then
                Naam = "Mister Cheat"
            End If
        End If

        Return Naam

    End Function


    Private Sub rb_man_to_man_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_man_to_man.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so each opponent handler acts
        ' only when its button becomes checked. The choice is saved at once.
        If rb_man_to_man.Checked Then
            GameState.Opponent = "Human"
            My.Settings.Opponent = GameState.Opponent
            My.Settings.Save()
        End If
    End Sub

    Private Sub rb_mister_tactics_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_mister_tactics.CheckedChanged
        If rb_mister_tactics.Checked Then
            GameState.Opponent = "Tactics"
            My.Settings.Opponent = GameState.Opponent
            My.Settings.Save()
        End If
    End Sub

    Private Sub rb_mister_cheat_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_mister_cheat.CheckedChanged
        If rb_mister_cheat.Checked Then
            GameState.Opponent = "Cheat"
            My.Settings.Opponent = GameState.Opponent
            My.Settings.Save()
            ' Choosing Cheat while Black is waiting plays Black's move at once. doCheat runs
            ' first, then BlackWaiting4Move is cleared and PerformClick runs btn_make_move_Click.
            If GameState.BlackWaiting4Move Then
                MainMod.doCheat()
                GameState.BlackWaiting4Move = False
                btn_make_move.PerformClick()
            End If

        End If
    End Sub

    Private Sub rb_mister_random_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_mister_random.CheckedChanged
        If rb_mister_random.Checked Then
            GameState.Opponent = "Random"
            My.Settings.Opponent = GameState.Opponent
            My.Settings.Save()
            ' This works as for Cheat, with DoRandom choosing Black's move. The Tactics handler
            ' does not play a waiting move.
            If GameState.BlackWaiting4Move Then
                MainMod.DoRandom()
                GameState.BlackWaiting4Move = False
                btn_make_move.PerformClick()
            End If
        End If
    End Sub

    Private Sub btn_undo_Click(sender As System.Object, e As System.EventArgs) Handles btn_undo.Click
        ' Restore points cannot be selected during autoplay.
        If GameState.Autoplay Then
            MsgBox("Restore not available during Autoplay")
        Else
            MainMod.SelecteerRestorePoint()
        End If

    End Sub


    Private Sub rb_very_slow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_very_slow.CheckedChanged
        ' Each speed handler stores the delay both as a settings string and in
        ' GameState.SleepTime, using the same values that Load maps back.
        If rb_very_slow.Checked Then
            My.Settings.SleepTime = "500"
            My.Settings.Save()
            GameState.SleepTime = 500
        End If
    End Sub

    Private Sub rb_slow_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_slow.CheckedChanged
        If rb_slow.Checked Then
            My.Settings.SleepTime = "250"
            My.Settings.Save()
            GameState.SleepTime = 250
        End If
    End Sub

    Private Sub rb_fast_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_fast.CheckedChanged
        If rb_fast.Checked Then
            GameState.SleepTime = 125
            My.Settings.SleepTime = "125"
            My.Settings.Save()
        End If
    End Sub

    Private Sub rb_immediate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rb_immediate.CheckedChanged
        ' It is stored as "0", which Load reads through its Case Else branch.
        If rb_immediate.Checked Then
            GameState.SleepTime = 0
            My.Settings.SleepTime = "0"
            My.Settings.Save()
        End If
    End Sub


End Class
