' Routes mouse input on the board squares B7 through C7 into shared GameState, with each square's
' PictureBox Tag identifying the square. Entering or hovering calls SetDropToegestaanJN with the
' box, and leaving calls HideFocusFrame. A left press either commits a move or only checks the
' square, depending on the ZetMetMuisToegestaan flag. To commit, it stores the Tag in Target_Move,
' fires btn_make_move and then clears the flag. A right press shows the square's owner, value and
' maximum from GameState.MatrixPos. Every press handler first passes the same turn guard, so no
' input is taken while a move is in progress or while a non-human opponent holds the Zwart turn.
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles any button press on B7; the result depends on the turn guard, on the button and on
    ''' ZetMetMuisToegestaan in GameState.
    ''' </summary>
    Private Sub vB7_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB7.MouseDown
        ' And and Or evaluate all operands here. Opponent "Human" with MoveInProgress True still
        ' exits. Opponent "Human" with CurrentPlayer "Zwart" and no move in progress passes
        ' through.
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            ' With the flag set a left click submits a move; without it the click only checks the
            ' square and may warn.
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                ' The Tag is written into GameState before the simulated click. PerformClick
                ' raises the button's Click event synchronously, so its handlers already see this
                ' target.
                GameState.Target_Move = veld.Tag
                btn_make_move.PerformClick() ' simulate Buttonclick
                ' Hiding focuskader and clearing the flag after the click sends the next left
                ' click into the checking branch below, until other code sets ZetMetMuisToegestaan
                ' again.
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                ' Target_Move is overwritten even though no move is made, so GameState still holds
                ' the last clicked square.
                GameState.Target_Move = veld.Tag
                ' MatrixPos4KwadrantMember turns the square's Tag into the index used for
                ' GameState.MatrixPos.
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Empty squares ("Geen") and squares of the current player pass silently; only a
                ' square of the other colour warns. For example, with CurrentPlayer "Wit",
                ' clicking a "Zwart" square shows the box.
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    ' Modal box with a warning icon and a single OK button; no game state other
                    ' than Target_Move has changed.
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            ' The index comes straight from the Tag, not from Target_Move, so inspecting a square
            ' leaves the stored target unchanged.
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            ' Starts empty, so a Kleur other than the three cases below leaves the Owner line
            ' blank.
            Dim strColor As String = ""
            ' Translates the stored Dutch colour names into the English shown in the dialog.
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            ' Lines are joined with vbLf. For example, Kleur "Wit", Waarde 2 and Max 3 give "Owner
            ' : White", "Current Value : 2" and "Maximum Value : 3", with Field taken from Veld.
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' Hover repeats the enter-time call only while focuskader is hidden, so a frame already on
    ''' screen is not reworked while the pointer rests.
    ''' </summary>
    Private Sub vB7_MouseHover(sender As Object, e As EventArgs) Handles pictureB7.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ''' <summary>
    ''' Entering B8 always calls SetDropToegestaanJN with the box under the pointer, with no check
    ''' of the frame's visibility.
    ''' </summary>
    Private Sub vB8_MouseEnter(sender As Object, e As EventArgs) Handles pictureB8.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    ''' <summary>
    ''' Leaving B8 always calls HideFocusFrame, whatever the turn or move state.
    ''' </summary>
    Private Sub vB8_Mouseleave(sender As Object, e As EventArgs) Handles pictureB8.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' B8 press handling follows B7: guard, then commit or check on left, then properties on right.
    ''' </summary>
    Private Sub vB8_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB8.MouseDown
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                ' Target_Move was set just above, so the move button handles B8.
                btn_make_move.PerformClick() ' simulate Buttonclick
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' A foreign square warns; empty or own squares return without a message.
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            ' Tag lookup for the properties dialog; Target_Move is not touched.
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            Dim strColor As String = ""
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' While focuskader is visible, resting on B8 does nothing.
    ''' </summary>
    Private Sub vB8_MouseHover(sender As Object, e As EventArgs) Handles pictureB8.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub
    ''' <summary>
    ''' C1 enter passes its own PictureBox, taken from sender, to SetDropToegestaanJN.
    ''' </summary>
    Private Sub vC1_MouseEnter(sender As Object, e As EventArgs) Handles pictureC1.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vC1_Mouseleave(sender As Object, e As EventArgs) Handles pictureC1.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' C1 press: the same guard blocks input during a move or a non-human Zwart turn.
    ''' </summary>
    Private Sub vC1_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC1.MouseDown
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                ' Simulated button click; it runs only when mouse moves are allowed, and the flag
                ' is cleared right after.
                btn_make_move.PerformClick() ' simulate Buttonclick
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' With CurrentPlayer "Zwart", an empty C1 or a "Zwart" C1 is ignored and a "Wit"
                ' C1 warns.
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            Dim strColor As String = ""
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            ' Information icon, single OK button; the dialog blocks until closed.
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' C1 hover only acts when no focus frame is showing.
    ''' </summary>
    Private Sub vC1_MouseHover(sender As Object, e As EventArgs) Handles pictureC1.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub
    ''' <summary>
    ''' Entering C2 calls SetDropToegestaanJN without consulting GameState here.
    ''' </summary>
    Private Sub vC2_MouseEnter(sender As Object, e As EventArgs) Handles pictureC2.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    ''' <summary>
    ''' Leaving C2 calls HideFocusFrame unconditionally.
    ''' </summary>
    Private Sub vC2_Mouseleave(sender As Object, e As EventArgs) Handles pictureC2.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' C2 press handler; sender is cast to PictureBox, so it relies on being wired only to
    ''' PictureBox events.
    ''' </summary>
    Private Sub vC2_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC2.MouseDown
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                btn_make_move.PerformClick() ' simulate Buttonclick
                focuskader.Visible = False
                ' Clearing the flag after the move makes one permitted click submit exactly one
                ' move.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            ' The properties index comes from the C2 Tag.
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            Dim strColor As String = ""
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' C2 hover is skipped while focuskader is visible.
    ''' </summary>
    Private Sub vC2_MouseHover(sender As Object, e As EventArgs) Handles pictureC2.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub
    ''' <summary>
    ''' C3 enter: the entered box goes to SetDropToegestaanJN.
    ''' </summary>
    Private Sub vC3_MouseEnter(sender As Object, e As EventArgs) Handles pictureC3.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vC3_Mouseleave(sender As Object, e As EventArgs) Handles pictureC3.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' C3 press: while MoveInProgress is True, both buttons are ignored, including the right-click
    ''' dialog.
    ''' </summary>
    Private Sub vC3_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC3.MouseDown
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                ' Target_Move now holds C3's Tag before the button's Click handlers run.
                btn_make_move.PerformClick() ' simulate Buttonclick
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Empty or own C3 returns silently; an opponent-owned C3 warns.
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            Dim strColor As String = ""
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            ' Values are concatenated as text, so Waarde and Max appear exactly as their default
            ' string conversion gives.
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' C3 hover acts only while the frame is hidden.
    ''' </summary>
    Private Sub vC3_MouseHover(sender As Object, e As EventArgs) Handles pictureC3.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub
    ''' <summary>
    ''' C4 enter hands its box to SetDropToegestaanJN.
    ''' </summary>
    Private Sub vC4_MouseEnter(sender As Object, e As EventArgs) Handles pictureC4.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vC4_Mouseleave(sender As Object, e As EventArgs) Handles pictureC4.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' C4 press handler with the same guard and branches as the other squares.
    ''' </summary>
    Private Sub vC4_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC4.MouseDown
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                btn_make_move.PerformClick() ' simulate Buttonclick
                focuskader.Visible = False
                ' Resetting ZetMetMuisToegestaan makes the next C4 left click only check the
                ' square.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                ' The index for C4 comes from Target_Move, which was just set from the Tag.
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            Dim strColor As String = ""
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            ' For C4 with Kleur "Geen", Owner reads None.
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' C4 hover recomputes only without a visible focus frame.
    ''' </summary>
    Private Sub vC4_MouseHover(sender As Object, e As EventArgs) Handles pictureC4.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub
    ''' <summary>
    ''' C5 enter passes its box to SetDropToegestaanJN.
    ''' </summary>
    Private Sub vC5_MouseEnter(sender As Object, e As EventArgs) Handles pictureC5.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vC5_Mouseleave(sender As Object, e As EventArgs) Handles pictureC5.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' C5 press: the guard runs before the button is examined, so middle or other buttons also pass
    ''' through it and then do nothing.
    ''' </summary>
    Private Sub vC5_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC5.MouseDown
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                ' Commits the move on C5 through the button's Click handlers.
                btn_make_move.PerformClick() ' simulate Buttonclick
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' A "Geen" or own-colour C5 returns early without a warning.
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            Dim strColor As String = ""
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            ' The dialog text covers Field, Owner, Current Value and Maximum Value for C5.
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' C5 hover is suppressed while focuskader is shown.
    ''' </summary>
    Private Sub vC5_MouseHover(sender As Object, e As EventArgs) Handles pictureC5.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub
    ''' <summary>
    ''' C6 enter forwards its box to SetDropToegestaanJN.
    ''' </summary>
    Private Sub vC6_MouseEnter(sender As Object, e As EventArgs) Handles pictureC6.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vC6_Mouseleave(sender As Object, e As EventArgs) Handles pictureC6.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' C6 press handler; right click still shows properties when mouse moves are not allowed.
    ''' </summary>
    Private Sub vC6_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC6.MouseDown
        If ((GameState.Opponent <> "Human") And (GameState.CurrentPlayer = "Zwart")) Or GameState.MoveInProgress Then Exit Sub ' computer is bezig en is aan de beurt; menselijke oponent kan niet spelen terwijl de computer bezig is 
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then ' menselijke speler of computer is bezig met spelen via het Netwerk 
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                ' The move on C6 is submitted with Target_Move already set.
                btn_make_move.PerformClick() ' simulate Buttonclick
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim veld = DirectCast(sender, PictureBox)
                GameState.Target_Move = veld.Tag
                Dim positie = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Only a C6 owned by the other colour reaches the warning.
                If (GameState.MatrixPos(positie).Kleur = "Geen") Or (GameState.MatrixPos(positie).Kleur = GameState.CurrentPlayer) Then
                    Exit Sub
                Else
                    MsgBox("Illegal move", vbExclamation + vbOKOnly + vbDefaultButton1, "Xplosion says")
                End If
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim veld = DirectCast(sender, PictureBox)
            Dim positie = MatrixPos4KwadrantMember(veld.Tag)
            Dim strColor As String = ""
            Select Case GameState.MatrixPos(positie).Kleur
                Case "Wit"
                    strColor = "White"
                Case "Zwart"
                    strColor = "Black"
                Case "Geen"
                    strColor = "None"
            End Select
            Dim boodschap As String
            ' Builds the C6 properties text from its MatrixPos entry.
            boodschap = "Field : " & GameState.MatrixPos(positie).Veld & vbLf & "Owner : " & strColor & vbLf & "Current Value : " & GameState.MatrixPos(positie).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(positie).Max
            MsgBox(boodschap, vbInformation + vbOKOnly + vbDefaultButton1, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' C6 hover acts only when focuskader is hidden.
    ''' </summary>
    Private Sub vC6_MouseHover(sender As Object, e As EventArgs) Handles pictureC6.MouseHover
        If Not (focuskader.Visible) Then
            Dim veld = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub
    ''' <summary>
    ''' Entering C7 calls SetDropToegestaanJN with C7's box.
    ''' </summary>
    Private Sub vC7_MouseEnter(sender As Object, e As EventArgs) Handles pictureC7.MouseEnter
        Dim veld = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(veld)
    End Sub
    ''' <summary>
    ''' Leaving C7 calls HideFocusFrame, like every other square here.
    ''' </summary>
    Private Sub vC7_Mouseleave(sender As Object, e As EventArgs) Handles pictureC7.MouseLeave
        HideFocusFrame()
    End Sub
End Class
