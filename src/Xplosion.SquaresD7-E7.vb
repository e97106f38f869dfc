' Routes mouse input from the board squares D7 through E7 to the shared game state, with one set
' of handlers per square picture box. Entering a square, or hovering over it while the focus frame
' is hidden, calls SetDropToegestaanJN with that picture box; leaving a square calls
' HideFocusFrame. A left press either completes a move or only records the square. To complete it,
' the square's Tag goes into GameState.Target_Move and btn_make_move is clicked. When
' GameState.ZetMetMuisToegestaan is False, the press stores the Tag and checks who owns the
' square. A right press shows the square's field, owner, value and maximum, read from
' GameState.MatrixPos.
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a press on square D7. The left and right buttons take separate paths, and any other
    ''' button passes the guard and then does nothing.
    ''' </summary>
    Private Sub vD7_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureD7.MouseDown

        ' In VB, '=' binds tighter than Not, and And binds tighter than Or. So this reads
        ' (Opponent is not "Human" And CurrentPlayer is "Zwart") Or MoveInProgress. Presses are
        ' dropped while black is to move against a non-human opponent, or while a move is still in
        ' progress. And and Or do not short-circuit, so every operand is evaluated.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                ' This branch is the completing click: ZetMetMuisToegestaan is True, so this press
                ' carries out the move. DirectCast is valid because only picture boxes are wired
                ' to this handler through Handles.
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                ' Target_Move is assigned before PerformClick, so anything run by btn_make_move
                ' sees this square's Tag and not an earlier one.
                GameState.Target_Move = pictureBox.Tag
                ' PerformClick raises the button's Click event synchronously, so that work
                ' finishes before the frame is hidden. If the button is disabled or hidden, no
                ' Click is raised, but the two lines below still run.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                ' Clearing the flag sends the next left press back to the selecting branch. This
                ' handler never sets the flag to True; it only clears it.
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                ' On the selecting click the Tag is stored as Target_Move before the ownership
                ' check, so it stays stored even when the check below rejects the square.
                GameState.Target_Move = pictureBox.Tag
                ' MatrixPos4KwadrantMember turns the Tag into the index into GameState.MatrixPos.
                ' The right-click path uses the same lookup, so both read the same entry.
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' A square passes when it is unowned ("Geen") or owned by the player to move. The
                ' Then branch is empty, so a passing square gets no visible reaction here.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    ' Only a square whose Kleur is neither "Geen" nor CurrentPlayer reaches this
                    ' warning. ZetMetMuisToegestaan stays False.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' The right press only reads state and changes neither Target_Move nor
            ' ZetMetMuisToegestaan, so it can be used between the two clicks of a move without
            ' disturbing it.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            ' Kleur holds the Dutch owner names, which are mapped to English for display. Any
            ' other value leaves kleur as an empty string, so the Owner line shows nothing after
            ' the colon.
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' The lines are joined with vbLf. For a square with Kleur "Wit", Waarde 2 and Max 3,
            ' the box shows the Veld value, then "Owner : White", "Current Value : 2" and "Maximum
            ' Value : 3", each on its own line.
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub

    ''' <summary>
    ''' Hovering calls SetDropToegestaanJN only while the focus frame is hidden, so a frame that is
    ''' already visible is left as it is. After a completing left click hides the frame, the next
    ''' hover runs the check again.
    ''' </summary>
    Private Sub vD7_MouseHover(sender As Object, e As EventArgs) Handles pictureD7.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub

    ''' <summary>
    ''' Entering D8 calls SetDropToegestaanJN unconditionally, unlike hover, which first requires
    ''' the focus frame to be hidden.
    ''' </summary>
    Private Sub vD8_MouseEnter(sender As Object, e As EventArgs) Handles PictureD8.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    ''' <summary>
    ''' Leaving D8 calls HideFocusFrame, the counterpart of the enter handler above.
    ''' </summary>
    Private Sub vD8_Mouseleave(sender As Object, e As EventArgs) Handles PictureD8.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' This press logic for D8 matches D7 line for line. A change to the move rules has to be
    ''' repeated in every square's handler.
    ''' </summary>
    Private Sub vD8_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureD8.MouseDown

        ' Same guard: dropped while a move is in progress, or on black's turn against a non-human
        ' opponent.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                ' Completes the move for D8 through the button, then hides the frame and clears
                ' the flag.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' Ownership check for D8: an empty square or one owned by the player to move is
                ' accepted silently.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' Read-only properties display for D8, using the same index lookup as the left-click
            ' path.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Hover on D8 refreshes SetDropToegestaanJN only when the focus frame is not showing.
    ''' </summary>
    Private Sub vD8_MouseHover(sender As Object, e As EventArgs) Handles PictureD8.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub
    ''' <summary>
    ''' E1 uses the same enter, leave, press and hover handlers as D8.
    ''' </summary>
    Private Sub vE1_MouseEnter(sender As Object, e As EventArgs) Handles PictureE1.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    Private Sub vE1_Mouseleave(sender As Object, e As EventArgs) Handles PictureE1.MouseLeave
        HideFocusFrame()
    End Sub

    Private Sub vE1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureE1.MouseDown
        ' Same turn and move-in-progress guard, evaluated without short-circuiting.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                ' The Tag was stored in Target_Move just above, so the button acts on E1.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' E1 is rejected only when another player owns it.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' The right press on E1 leaves the two-click move state untouched.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Hover on E1 does nothing while the focus frame is visible.
    ''' </summary>
    Private Sub vE1_MouseHover(sender As Object, e As EventArgs) Handles PictureE1.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub
    ''' <summary>
    ''' E2: the same handler set as E1.
    ''' </summary>
    Private Sub vE2_MouseEnter(sender As Object, e As EventArgs) Handles PictureE2.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    Private Sub vE2_Mouseleave(sender As Object, e As EventArgs) Handles PictureE2.MouseLeave
        HideFocusFrame()
    End Sub

    Private Sub vE2_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureE2.MouseDown
        ' Same guard as every other square's press handler.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                ' Completes a move targeting E2, then resets the frame and flag in the same order
                ' as the other squares.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' Accepts E2 when it is empty or owned by the player to move; otherwise the
                ' warning is shown.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' Field properties for E2; an unrecognised Kleur shows a blank owner.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub

    ''' <summary>
    ''' Hover check for E2, skipped while the focus frame is showing.
    ''' </summary>
    Private Sub vE2_MouseHover(sender As Object, e As EventArgs) Handles PictureE2.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub

    ''' <summary>
    ''' E3: the same handler set as E2.
    ''' </summary>
    Private Sub vE3_MouseEnter(sender As Object, e As EventArgs) Handles PictureE3.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    Private Sub vE3_Mouseleave(sender As Object, e As EventArgs) Handles PictureE3.MouseLeave
        HideFocusFrame()
    End Sub

    Private Sub vE3_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureE3.MouseDown

        ' Guard for E3: black's turn against a non-human opponent, or a move in progress.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                ' Triggers the move for E3; the frame and flag are reset even if the button raises
                ' no Click.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' Ownership check for E3 against CurrentPlayer.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' Read-only info box for E3.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub

    ''' <summary>
    ''' Hover on E3 re-evaluates SetDropToegestaanJN only when the frame is hidden.
    ''' </summary>
    Private Sub vE3_MouseHover(sender As Object, e As EventArgs) Handles PictureE3.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub

    ''' <summary>
    ''' E4: the same handler set as E3.
    ''' </summary>
    Private Sub vE4_MouseEnter(sender As Object, e As EventArgs) Handles PictureE4.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    Private Sub vE4_Mouseleave(sender As Object, e As EventArgs) Handles PictureE4.MouseLeave
        HideFocusFrame()
    End Sub

    Private Sub vE4_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureE4.MouseDown

        ' Same guard as the other squares.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                ' Completes the move for E4 via btn_make_move.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' E4 passes when it is unowned or owned by the player to move.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' Properties for E4; this path changes no game state.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub

    ''' <summary>
    ''' Hover refresh for E4, skipped while the frame is visible.
    ''' </summary>
    Private Sub vE4_MouseHover(sender As Object, e As EventArgs) Handles PictureE4.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub
    ''' <summary>
    ''' E5: the same handler set as E4.
    ''' </summary>
    Private Sub vE5_MouseEnter(sender As Object, e As EventArgs) Handles PictureE5.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    Private Sub vE5_Mouseleave(sender As Object, e As EventArgs) Handles PictureE5.MouseLeave
        HideFocusFrame()
    End Sub

    Private Sub vE5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureE5.MouseDown

        ' Same turn and move-in-progress guard for E5.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                ' Completing click for E5; Target_Move is set first so the button sees E5.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' Ownership check for E5; an opponent-owned square triggers the warning.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' Info box for E5, with owner names translated to English.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub

    ''' <summary>
    ''' Hover on E5 calls SetDropToegestaanJN only while the focus frame is hidden.
    ''' </summary>
    Private Sub vE5_MouseHover(sender As Object, e As EventArgs) Handles PictureE5.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub
    ''' <summary>
    ''' E6: the same handler set as E5.
    ''' </summary>
    Private Sub vE6_MouseEnter(sender As Object, e As EventArgs) Handles PictureE6.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    Private Sub vE6_Mouseleave(sender As Object, e As EventArgs) Handles PictureE6.MouseLeave
        HideFocusFrame()
    End Sub

    Private Sub vE6_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureE6.MouseDown

        ' Same guard for E6.
        If Not GameState.Opponent = "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress Then
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Left Then
            'move bij linkermuisknop:  target field wordt field
            '                          2-clicks moven: de eerste klik selecteert target, dan beweegt en reset target

            If GameState.ZetMetMuisToegestaan Then
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                ' Completes the move for E6 and clears ZetMetMuisToegestaan afterwards.
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
                GameState.Target_Move = pictureBox.Tag
                Dim vanpos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)

                ' E6 is accepted when it is empty or owned by the player to move.
                If GameState.MatrixPos(vanpos).Kleur = "Geen" Or GameState.MatrixPos(vanpos).Kleur = GameState.CurrentPlayer Then
                Else
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            ' Field properties for E6, read through MatrixPos4KwadrantMember.
            Dim pos As Long = MainMod.MatrixPos4KwadrantMember(pictureBox.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(pos).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(pos).Max
            MsgBox(msg, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub

    ''' <summary>
    ''' Hover refresh for E6, skipped while the frame is showing.
    ''' </summary>
    Private Sub vE6_MouseHover(sender As Object, e As EventArgs) Handles PictureE6.MouseHover
        'verberg focuskader niet als er met de muis geklikt wordt
        If focuskader.Visible = False Then
            Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
            SetDropToegestaanJN(pictureBox)
        End If
    End Sub
    ''' <summary>
    ''' Entering E7 calls SetDropToegestaanJN unconditionally, as for the other squares.
    ''' </summary>
    Private Sub vE7_MouseEnter(sender As Object, e As EventArgs) Handles PictureE7.MouseEnter
        Dim pictureBox As PictureBox = DirectCast(sender, PictureBox)
        SetDropToegestaanJN(pictureBox)
    End Sub

    ''' <summary>
    ''' Leaving E7 calls HideFocusFrame, matching the leave handlers of the other squares.
    ''' </summary>
    Private Sub vE7_Mouseleave(sender As Object, e As EventArgs) Handles PictureE7.MouseLeave
        HideFocusFrame()
    End Sub

End Class
