' Mouse handlers for the board squares G7 to H7. Each square is a PictureBox whose Tag is both
' stored in GameState.Target_Move and passed to MatrixPos4KwadrantMember. Enter and hover events
' pass the square to SetDropToegestaanJN, and leave events call HideFocusFrame. A left press
' commits a move only while GameState.ZetMetMuisToegestaan is set: it stores the Tag, fires
' btn_make_move, then hides focuskader and clears the flag. Otherwise a left press on a square
' held by the other colour raises an "Illegal move" box, and a right press lists the square's
' Veld, owner, Waarde and Max.
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles left and right presses on G7. Two guards run before the button is checked. When
    ''' Opponent is anything but "Human", presses during Zwart's turn are dropped. No press is
    ''' handled while MoveInProgress is set. Because these guards come first, they block the
    ''' right-click report as well as moves.
    ''' </summary>
    Private Sub vG7_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureG7.MouseDown
        If (GameState.Opponent <> "Human") Then
            If (GameState.CurrentPlayer = "Zwart") Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' This flag chooses between playing a move and only checking the square. These
            ' handlers never set it; they only clear it after a commit.
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                ' Tag is stored before the click so the value is already in place when
                ' btn_make_move's Click handler runs. PerformClick invokes that handler
                ' synchronously.
                GameState.Target_Move = vakje.Tag
                ' PerformClick raises Click only when the button can be selected. If btn_make_move
                ' is disabled or hidden, no move is made, yet the next two lines still hide the
                ' frame and clear the flag.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' After this, the next left press falls into the checking branch until the flag is
                ' set again. Hiding focuskader also lets the hover handlers call
                ' SetDropToegestaanJN again.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                ' Target_Move takes the clicked Tag even though no move is made in this branch.
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                ' The Tag becomes an index into GameState.MatrixPos. The right-click branch uses
                ' the same lookup.
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' The Case list is evaluated at run time, so CurrentPlayer's current value is the
                ' match. An empty square ("Geen") or one of the mover's own colour returns
                ' silently. Example: with CurrentPlayer "Wit" and Kleur "Zwart", neither value
                ' matches, so the box appears.
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' The right-click branch only reads MatrixPos; it writes nothing to GameState itself.
            Dim Source As System.Windows.Forms.PictureBox = sender
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            ' Maps the stored colour values to English labels. Any other Kleur leaves Color as "",
            ' so the Owner line ends blank.
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            ' The four lines are joined with vbLf. Example: a square with Kleur "Wit", Waarde 2
            ' and Max 3 reads "Owner : White", "Current Value : 2" and "Maximum Value : 3" under
            ' its Veld.
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' MouseHover fires once the pointer rests on G7. While focuskader is visible it does nothing,
    ''' so SetDropToegestaanJN is not called again until a committed move hides the frame.
    ''' </summary>
    Private Sub vG7_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureG7.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering G8 calls SetDropToegestaanJN every time, unlike the hover handler, which is skipped
    ''' while focuskader is visible.
    ''' </summary>
    Private Sub vG8_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureG8.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving G8 always calls HideFocusFrame, whatever the press handler did.
    ''' </summary>
    Private Sub vG8_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureG8.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' The G8 press follows the same steps as vG7_MouseDown: the turn and MoveInProgress guards, a
    ''' commit only while ZetMetMuisToegestaan is set, otherwise the colour check, and a read-only
    ''' report on right-click.
    ''' </summary>
    Private Sub vG8_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureG8.MouseDown
        If (GameState.Opponent <> "Human") Then
            If GameState.CurrentPlayer = "Zwart" Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                ' Stored before PerformClick so that btn_make_move's Click handler runs with G8's
                ' Tag already in Target_Move.
                GameState.Target_Move = vakje.Tag
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' Cleared after the click, so a second left press on G8 only runs the colour
                ' check.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    ' An empty square or one of CurrentPlayer's colour is accepted without a
                    ' message. Only the opposing colour reaches the box.
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As System.Windows.Forms.PictureBox = sender
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            ' Same colour mapping as for G7. An unmatched Kleur leaves the Owner label empty.
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Skipped while focuskader is visible, so the frame stays as it is while the pointer rests on
    ''' G8.
    ''' </summary>
    Private Sub vG8_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureG8.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering H1 always calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vH1_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureH1.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving H1 always calls HideFocusFrame.
    ''' </summary>
    Private Sub vH1_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureH1.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' The H1 press uses the same guards and branches as vG7_MouseDown. With a non-"Human" opponent
    ''' and CurrentPlayer "Zwart", it returns before the button is even checked.
    ''' </summary>
    Private Sub vH1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureH1.MouseDown
        If (GameState.Opponent <> "Human") Then
            If GameState.CurrentPlayer = "Zwart" Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                ' Target_Move already holds H1's Tag when the Click handler runs inside
                ' PerformClick.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    ' The silent cases are an empty square and the current player's own colour.
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As System.Windows.Forms.PictureBox = sender
            ' The right-click lookup reuses MatrixPos4KwadrantMember with H1's Tag and changes no
            ' state here.
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' No-op while focuskader is visible.
    ''' </summary>
    Private Sub vH1_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureH1.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering H2 always calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vH2_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureH2.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving H2 always calls HideFocusFrame.
    ''' </summary>
    Private Sub vH2_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureH2.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' The H2 press follows the same sequence as vG7_MouseDown. The MoveInProgress guard keeps a
    ''' press from starting a second move while one is running.
    ''' </summary>
    Private Sub vH2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureH2.MouseDown
        If (GameState.Opponent <> "Human") Then
            If GameState.CurrentPlayer = "Zwart" Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                ' If btn_make_move cannot be selected, PerformClick does nothing, but the frame is
                ' still hidden and the flag cleared below.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    ' Example: with CurrentPlayer "Zwart" and Kleur "Wit", neither case matches,
                    ' so "Illegal move" is shown.
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As System.Windows.Forms.PictureBox = sender
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            ' Colour label for the H2 report. It stays "" for any Kleur other than the three
            ' listed.
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Skipped while focuskader is visible.
    ''' </summary>
    Private Sub vH2_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureH2.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering H3 always calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vH3_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureH3.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving H3 always calls HideFocusFrame.
    ''' </summary>
    Private Sub vH3_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureH3.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' The H3 press has the same guards, commit path and report as vG7_MouseDown.
    ''' </summary>
    Private Sub vH3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureH3.MouseDown
        If (GameState.Opponent <> "Human") Then
            If GameState.CurrentPlayer = "Zwart" Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' Cleared after the commit, so H3 needs the flag set again before another left
                ' press plays a move.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    ' An empty or own-colour square returns without a message.
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As System.Windows.Forms.PictureBox = sender
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            ' Label lookup for the right-click report on H3.
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Skipped while focuskader is visible.
    ''' </summary>
    Private Sub vH3_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureH3.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering H4 always calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vH4_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureH4.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving H4 always calls HideFocusFrame.
    ''' </summary>
    Private Sub vH4_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureH4.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' The H4 press mirrors vG7_MouseDown step for step.
    ''' </summary>
    Private Sub vH4_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureH4.MouseDown
        If (GameState.Opponent <> "Human") Then
            If GameState.CurrentPlayer = "Zwart" Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                ' The Click handler of btn_make_move runs synchronously here with H4's Tag in
                ' Target_Move.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    ' Only a square of the opposing colour produces the "Illegal move" box.
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As System.Windows.Forms.PictureBox = sender
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            ' Waarde and Max pass through CStr before concatenation with +.
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Skipped while focuskader is visible.
    ''' </summary>
    Private Sub vH4_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureH4.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering H5 always calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vH5_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureH5.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving H5 always calls HideFocusFrame.
    ''' </summary>
    Private Sub vH5_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureH5.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' The H5 press mirrors vG7_MouseDown. A middle or other button press matches neither branch
    ''' and does nothing.
    ''' </summary>
    Private Sub vH5_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureH5.MouseDown
        If (GameState.Opponent <> "Human") Then
            If GameState.CurrentPlayer = "Zwart" Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' Cleared after the commit, so the next left press only checks colour.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    ' An empty or own-colour square returns silently.
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As System.Windows.Forms.PictureBox = sender
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            ' Colour label for the H5 report.
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Skipped while focuskader is visible.
    ''' </summary>
    Private Sub vH5_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureH5.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering H6 always calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vH6_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureH6.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving H6 always calls HideFocusFrame.
    ''' </summary>
    Private Sub vH6_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureH6.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' The H6 press mirrors vG7_MouseDown: guards, then commit, colour check or report.
    ''' </summary>
    Private Sub vH6_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureH6.MouseDown
        If (GameState.Opponent <> "Human") Then
            If GameState.CurrentPlayer = "Zwart" Then Exit Sub
        End If
        If GameState.MoveInProgress Then
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                ' Target_Move is set just above, so the Click handler sees H6's Tag.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim vakje As System.Windows.Forms.PictureBox = sender
                GameState.Target_Move = vakje.Tag
                Dim Target_Move_Matrix As Long
                Target_Move_Matrix = MatrixPos4KwadrantMember(GameState.Target_Move)
                Select Case GameState.MatrixPos(Target_Move_Matrix).Kleur
                    ' Example: with CurrentPlayer "Wit" and Kleur "Geen", the first case matches
                    ' and the handler returns silently.
                    Case "Geen", GameState.CurrentPlayer
                        Exit Sub
                    Case Else
                        MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End Select
                Exit Sub
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As System.Windows.Forms.PictureBox = sender
            Dim idx_MatrixPos As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim Color As String = ""
            Select Case GameState.MatrixPos(idx_MatrixPos).Kleur
                Case "Wit"
                    Color = "White"
                Case "Zwart"
                    Color = "Black"
                Case "Geen"
                    Color = "None"
            End Select
            ' Builds the same four-line report as the other squares, for H6.
            Dim str$ = "Field : " + GameState.MatrixPos(idx_MatrixPos).Veld _
                + vbLf + "Owner : " + Color + vbLf + "Current Value : " _
                + CStr(GameState.MatrixPos(idx_MatrixPos).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(idx_MatrixPos).Max)
            MsgBox(str, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Skipped while focuskader is visible.
    ''' </summary>
    Private Sub vH6_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureH6.MouseHover
        If focuskader.Visible Then
            Exit Sub
        End If
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Entering H7 always calls SetDropToegestaanJN with the H7 PictureBox.
    ''' </summary>
    Private Sub vH7_MouseEnter(sender As System.Object, e As System.EventArgs) Handles PictureH7.MouseEnter
        Dim picture_VEld As System.Windows.Forms.PictureBox = sender
        SetDropToegestaanJN(picture_VEld)
    End Sub

    ''' <summary>
    ''' Leaving H7 always calls HideFocusFrame.
    ''' </summary>
    Private Sub vH7_Mouseleave(sender As System.Object, e As System.EventArgs) Handles PictureH7.MouseLeave
        HideFocusFrame()
    End Sub

End Class
