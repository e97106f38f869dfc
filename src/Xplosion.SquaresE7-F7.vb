' Mouse handlers for the board squares E7 through F7, each a PictureBox whose Tag identifies its
' square. Entering a square passes it to SetDropToegestaanJN, leaving calls HideFocusFrame, and
' hovering repeats the SetDropToegestaanJN call only while focuskader is hidden. A left click
' either commits a move, by storing the Tag in GameState.Target_Move and clicking btn_make_move,
' or, when ZetMetMuisToegestaan is false, warns on a square held by a colour other than the
' current player's. A right click shows the square's owner, value and maximum from
' GameState.MatrixPos. Every MouseDown handler here repeats the same steps and shares GameState
' and focuskader.
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

    'Vakje E7 Pressed
    Private Sub vE7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureE7.MouseDown

        ' VB gives And higher precedence than Or, so this reads (Opponent not "Human" And
        ' CurrentPlayer "Zwart") Or MoveInProgress. Clicks are ignored on Black's turn against a
        ' non-human opponent, and always while a move is in progress. For example, Opponent
        ' "Human" with MoveInProgress False lets both colours click, and a non-human opponent with
        ' CurrentPlayer "Wit" also passes.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            ' With the flag set, the click commits a move; without it, the click only inspects the
            ' square and may warn.
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' Target_Move is assigned before PerformClick because PerformClick raises
                ' btn_make_move's Click at once, so its handlers see this square's Tag.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                ' Hiding the frame lets the MouseHover handler run SetDropToegestaanJN again while
                ' the pointer stays on this square, since MouseEnter will not fire a second time.
                focuskader.Visible = False
                ' Clearing the flag sends a repeated left click on the same square into the Else
                ' branch until the flag is set true again.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' Target_Move is overwritten here even though no move is made.
                GameState.Target_Move = CStr(pic.Tag)
                ' The Tag is turned into the MatrixPos index by MatrixPos4KwadrantMember.
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Empty squares ("Geen") and the current player's own squares return silently.
                ' Only a Kleur that is any other value, such as "Wit" while "Zwart" is to move,
                ' reaches the warning.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                ' The warning only informs; nothing in the game state is changed besides
                ' Target_Move.
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' The right-click path reads the Tag directly and leaves Target_Move alone. Because
            ' the guard at the top runs first, this info box is also blocked while a move is in
            ' progress.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            ' Starts empty so that a Kleur outside the three cases below shows a blank Owner line.
            Dim kleur As String = ""
            ' Maps the stored colour strings to the English labels shown to the user.
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Four lines joined by vbLf. The & operator converts Waarde and Max to text.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If

    End Sub
    'Vakje E7 MouseHover
    Private Sub vE7_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureE7.MouseHover
        ' The hover only acts when the frame is hidden, for example after a committed move. While
        ' the frame is visible it leaves the current state alone.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    'Vakje E8 MouseEnter
    Private Sub vE8_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureE8.MouseEnter
        ' Entering the square passes its PictureBox to SetDropToegestaanJN. This pairs with the
        ' MouseLeave handler below.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub
    'Vakje E8 Mouseleave
    Private Sub vE8_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureE8.MouseLeave
        ' Leaving the square hides the frame again, so each entry is evaluated from a hidden
        ' frame.
        HideFocusFrame()
    End Sub
    'Vakje E8 Pressed
    Private Sub vE8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureE8.MouseDown
        ' Same guard as for E7: And binds before Or, so MoveInProgress alone is enough to ignore
        ' the click.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' Set before PerformClick so the move button's handlers read E8's Tag.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                ' Hidden after the move so the next MouseHover on E8 re-runs SetDropToegestaanJN.
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = CStr(pic.Tag)
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' A silent return for empty or own squares; any other owner triggers the warning.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' The index for the info box comes from the Tag, not from Target_Move.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            ' Left blank when Kleur matches none of the three cases.
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Shows the square name, translated owner, current value and maximum value.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub
    'vakje E8 MouseHover
    Private Sub vE8_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureE8.MouseHover
        ' Acts only while the frame is hidden, because MouseEnter does not repeat while the
        ' pointer rests on E8.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    Private Sub vF1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF1.MouseEnter
        ' Same entry step as the other squares: the sender is cast and handed to
        ' SetDropToegestaanJN.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub

    Private Sub vF1_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF1.MouseLeave
        ' Hides the frame when the pointer leaves F1.
        HideFocusFrame()
    End Sub

    'Vakje F1 Pressed
    Private Sub vF1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureF1.MouseDown
        ' Ignores the click during Black's turn against a non-human opponent, or whenever
        ' MoveInProgress is true.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' Stores F1's Tag where btn_make_move's Click handlers, run by PerformClick, can
                ' see it.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' The flag drops to False after every committed move from this square.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = CStr(pic.Tag)
                ' Looks up the MatrixPos entry for F1 before the ownership check.
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' An empty square or one of the mover's own returns without a message.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' The same lookup as the left-click path, used only to read the square's properties.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Any Kleur outside "Wit", "Zwart" and "Geen" gives an empty Owner field here.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    'Vakje F1 MouseHover
    Private Sub vF1_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureF1.MouseHover
        ' The hover re-evaluates F1 only while focuskader is hidden.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    Private Sub vF2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF2.MouseEnter
        ' Entering F2 passes its PictureBox to SetDropToegestaanJN.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub

    Private Sub vF2_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF2.MouseLeave
        ' Leaving F2 hides the frame.
        HideFocusFrame()
    End Sub

    'Vakje F2 Pressed
    Private Sub vF2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureF2.MouseDown
        ' This guard is evaluated before either mouse button is checked, so it blocks right-click
        ' info too.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' Assigned ahead of PerformClick so the move button's handlers work on F2.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' Reset after the move; until it is true again, left clicks only inspect the
                ' square.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = CStr(pic.Tag)
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Only a square owned by a colour other than CurrentPlayer produces the warning
                ' below.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' The index is recomputed from the Tag for the info box.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' The value fields are converted to text by & concatenation.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    'Vakje F2 MouseHover
    Private Sub vF2_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureF2.MouseHover
        ' MouseHover runs SetDropToegestaanJN again only after the frame has been hidden.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    Private Sub vF3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF3.MouseEnter
        ' The same entry routine used by every square with a MouseEnter handler here.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub

    Private Sub vF3_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF3.MouseLeave
        ' Clears the frame when the pointer leaves F3.
        HideFocusFrame()
    End Sub

    'Vakje F3 Pressed
    Private Sub vF3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureF3.MouseDown
        ' Clicks on F3 are ignored on Black's turn against a non-human opponent and during any
        ' move in progress.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' F3's Tag becomes the move target before the button click is raised.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = CStr(pic.Tag)
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Returns silently for an empty square or one the current player owns.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Property lookup for F3's info box.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Builds the four-line property text for F3.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub
    'Vakje F3 MouseHover
    Private Sub vF3_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureF3.MouseHover
        ' Hover on F3 does nothing while the frame is still shown.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    Private Sub vF4_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF4.MouseEnter
        ' Entering F4 runs SetDropToegestaanJN with its PictureBox.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub

    Private Sub vF4_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF4.MouseLeave
        ' Leaving F4 hides the frame.
        HideFocusFrame()
    End Sub

    'Vakje F4 Pressed
    Private Sub vF4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureF4.MouseDown
        ' Same precedence rule: (Opponent not "Human" And CurrentPlayer "Zwart") Or
        ' MoveInProgress.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' The target is set to F4 before btn_make_move's Click is raised.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' Clearing the flag stops a repeated left click from submitting a second move.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = CStr(pic.Tag)
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Empty squares and the mover's own squares pass without a message.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' The Tag is turned into a MatrixPos index for the info box.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Shows F4's properties; the Owner label is blank for an unrecognised Kleur.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub
    'Vakje F4 MouseHover
    Private Sub vF4_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureF4.MouseHover
        ' Re-runs the entry logic on hover only while focuskader is hidden.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    Private Sub vF5_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF5.MouseEnter
        ' Entering F5 hands the square to SetDropToegestaanJN.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub

    Private Sub vF5_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF5.MouseLeave
        ' Leaving F5 hides the frame.
        HideFocusFrame()
    End Sub

    'Vakje F5 Pressed
    Private Sub vF5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureF5.MouseDown
        ' The turn and move-in-progress guard comes before any button handling.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' Assigning before PerformClick lets the button's handlers see F5 as the target.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = CStr(pic.Tag)
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' The warning is reserved for squares owned by another colour.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Index lookup for the right-click properties of F5.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Joins F5's field, owner, value and maximum with line feeds.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub
    'Vakje F5 MouseHover
    Private Sub vF5_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureF5.MouseHover
        ' Hovering over F5 refreshes the state only when the frame is hidden.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    Private Sub vF6_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF6.MouseEnter
        ' Entering F6 passes its PictureBox to SetDropToegestaanJN.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub

    Private Sub vF6_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF6.MouseLeave
        ' Leaving F6 hides the frame.
        HideFocusFrame()
    End Sub

    'Vakje F6 Pressed
    Private Sub vF6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureF6.MouseDown
        ' Ignored on Black's turn against a non-human opponent, or while MoveInProgress is true.
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then Return
        If e.Button = MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan Then
                Dim pic As PictureBox = CType(sender, PictureBox)
                ' F6's Tag is stored as the target before the move button's click is performed.
                GameState.Target_Move = CStr(pic.Tag)
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' Reset so the next left click on F6 only inspects the square.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pic As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = CStr(pic.Tag)
                Dim m As Long = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' Returns for "Geen" or for a square the current player owns; anything else is
                ' warned about.
                If GameState.MatrixPos(m).Kleur = "Geen" Or GameState.MatrixPos(m).Kleur = GameState.CurrentPlayer Then Return
                MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
            End If
        ElseIf e.Button = MouseButtons.Right Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Looks up F6 for the info box.
            Dim m As Long = MatrixPos4KwadrantMember(CStr(pic.Tag))
            Dim info As String
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(m).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Shows F6's properties; & converts the numeric fields to text.
            info = "Field : " & GameState.MatrixPos(m).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(m).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(m).Max
            MsgBox(info, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub
    'Vakje F6 MouseHover
    Private Sub vF6_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles PictureF6.MouseHover
        ' Acts on hover only while focuskader is hidden.
        If focuskader.Visible = False Then
            Dim pic As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(pic)
        End If
    End Sub

    Private Sub vF7_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF7.MouseEnter
        ' Entering F7 runs the same SetDropToegestaanJN step as the other squares.
        Dim pic As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(pic)
    End Sub

    Private Sub vF7_Mouseleave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureF7.MouseLeave
        ' Leaving F7 hides the frame.
        HideFocusFrame()
    End Sub

End Class
