' Handles mouse input for board squares A7 through B7. Each square's PictureBox passes itself as
' sender, and its Tag goes to MatrixPos4KwadrantMember, which returns that field's index in the
' shared MatrixPos array (Kleur, Waarde, Max, Veld). Entering a square calls SetDropToegestaanJN,
' hovering calls it only while focuskader is hidden, and leaving calls HideFocusFrame. A left
' click either submits a move, when ZetMetMuisToegestaan is True, by storing the square in
' Target_Move and clicking btn_make_move, or only stores the square and warns if the other player
' owns it. A right click shows the field's properties, and every MouseDown here is ignored while
' MoveInProgress is True or while Zwart is to move against an Opponent other than "Human".
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

    ' ##########################################################################################
    ' ###################################################################################  A7
    ' ########################################################## MAIN MOUSE ACTION : DOWN 
    ' ############################################ LEFT CLICK




    Private Sub vA7_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA7.MouseDown

        ' VB evaluates Not first, then And, then Or, so this reads (Not human opponent And Zwart
        ' to move) Or MoveInProgress. Example: Opponent "Human", CurrentPlayer "Zwart",
        ' MoveInProgress False gives (False And True) Or False = False, so the click is handled;
        ' any other Opponent with Zwart to move exits.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        ' Left and right buttons take separate paths; any other button matches neither branch and
        ' does nothing.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' ZetMetMuisToegestaan decides whether this click submits a move or only selects a
            ' square; this file only ever clears it.
            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Target_Move must hold this square before PerformClick, because PerformClick
                ' raises btn_make_move's Click handlers synchronously, before the next line runs.
                Target_Move = Man.Tag

                ' ############################## Make Move vanuit formulier
                btn_make_move.PerformClick()

                ' Hiding focuskader also lets the MouseHover handlers act again, since they only
                ' reposition while the frame is invisible.
                focuskader.Visible = False
                ' Cleared so the next left click on any square takes the selection path instead of
                ' submitting a second move.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Target_Move is overwritten even when no move is made, so it always holds the
                ' most recently left-clicked square.
                Target_Move = Man.Tag
                ' The Tag is mapped to an index into MatrixPos; the same lookup serves the
                ' right-click path.
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' Accepted when the field is unowned ("Geen") or owned by the player to move.
                ' Example: CurrentPlayer "Wit" clicking a "Zwart" field fails both tests and gets
                ' the warning; accepted clicks do nothing further here.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then
                    ' ##### toegelaten door eigen veld, of een 'lege' klick, kleur wordt later bepaald
                Else
                    ' The warning only informs: Target_Move already holds the rejected square and
                    ' ZetMetMuisToegestaan is left as it was.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")

                End If
            End If

            ' ###########################################
            ' ########################################### RIGHT CLICK
            ' ###########################################   
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Right click reads the Tag directly and never touches Target_Move, so inspecting a
            ' field keeps any pending target.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            ' Maps the stored owner codes to English for display; a Kleur outside these three
            ' leaves kleur empty and the Owner line blank.
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Example: a field owned by "Wit" gives four vbLf-separated lines: Field, Owner :
            ' White, Current Value, Maximum Value, with Waarde and Max shown as stored.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            ' Informational only; no game state changes on right click.
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' While focuskader is visible the hover does nothing, so resting the pointer on A7 cannot move
    ''' an already shown frame.
    ''' </summary>
    Private Sub vA7_MouseHover(sender As Object, e As EventArgs) Handles pictureA7.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            ' SetDropToegestaanJN gets the PictureBox itself, not its Tag.
            SetDropToegestaanJN(veld)

        End If
    End Sub


    ' ##########################################################################################
    ' ###################################################################################  A8
    ' ########################################################## MAIN MOUSE ACTION
    Private Sub vA8_MouseEnter(sender As Object, e As EventArgs) Handles pictureA8.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Runs on every entry into A8, regardless of focuskader's visibility, unlike the hover
        ' handler.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vA8_Mouseleave(sender As Object, e As EventArgs) Handles pictureA8.MouseLeave
        ' Leaving A8 always calls HideFocusFrame, undoing what entry set up.
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' Same click logic as A7, keyed on A8's Tag.
    ''' </summary>
    Private Sub vA8_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA8.MouseDown
        ' Same guard as A7. Example: Opponent not "Human", CurrentPlayer "Wit", MoveInProgress
        ' False gives (True And False) Or False = False, so the click is handled.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' True means this click completes a move rather than selecting.
            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Assigned first so the synchronous Click handlers of btn_make_move see A8.
                Target_Move = Man.Tag
                ' ############################################ test Make Move vanuit formulier
                btn_make_move.PerformClick()

                ' Hidden after submitting so hover handlers may reposition it again.
                focuskader.Visible = False
                ' Reset so a second click on A8 doesn't resubmit until something sets
                ' ZetMetMuisToegestaan True again.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Stored even if the check below rejects the field.
                Target_Move = Man.Tag
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' An unowned or own field falls through with no action.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then

                Else
                    ' Reached only when A8 belongs to the opponent of CurrentPlayer.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Lookup from the Tag without changing Target_Move.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            ' An unrecognised Kleur leaves the Owner text empty.
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Values are concatenated as stored; no formatting is applied.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub
    ''' <summary>
    ''' Skipped while focuskader is showing.
    ''' </summary>
    Private Sub vA8_MouseHover(sender As Object, e As EventArgs) Handles pictureA8.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            ' Moves the frame only when it is currently hidden.
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ' ##########################################################################################
    ' ###################################################################################  B1
    ' ########################################################## MAIN MOUSE ACTION

    Private Sub vB1_MouseEnter(sender As Object, e As EventArgs) Handles pictureB1.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Every entry into B1 calls SetDropToegestaanJN with B1's PictureBox.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vB1_Mouseleave(sender As Object, e As EventArgs) Handles pictureB1.MouseLeave
        ' HideFocusFrame on leaving B1 pairs with the entry call.
        HideFocusFrame()
    End Sub
    Private Sub vB1_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB1.MouseDown
        ' Blocks input during a move, or on Zwart's turn against a non-"Human" Opponent.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Selects between submitting a move and simply selecting B1.
            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Set before PerformClick so the move handlers read B1.
                Target_Move = Man.Tag
                ' ############################################ test Make Move vanuit formulier
                btn_make_move.PerformClick()

                focuskader.Visible = False
                ' Cleared to stop a repeated submission from the next click.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                Target_Move = Man.Tag
                ' Index of B1's entry in MatrixPos.
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' Own or unowned field: accepted silently.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then

                Else
                    ' Opponent-owned B1 gives this warning and nothing else.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")

                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Tag lookup only; Target_Move keeps its value.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            ' "Wit", "Zwart" and "Geen" become White, Black and None.
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Builds the four-line properties text for B1.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")

        End If

    End Sub
    ''' <summary>
    ''' Ignored while focuskader is visible.
    ''' </summary>
    Private Sub vB1_MouseHover(sender As Object, e As EventArgs) Handles pictureB1.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            ' Frame follows the pointer only when hidden.
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ' ##########################################################################################
    ' ###################################################################################  B2
    ' ########################################################## MAIN MOUSE ACTION

    Private Sub vB2_MouseEnter(sender As Object, e As EventArgs) Handles pictureB2.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Called on each entry into B2.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vB2_Mouseleave(sender As Object, e As EventArgs) Handles pictureB2.MouseLeave
        ' Leaving B2 always hides the frame.
        HideFocusFrame()
    End Sub
    Private Sub vB2_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB2.MouseDown
        ' Same precedence: (Not human And Zwart) Or MoveInProgress; MoveInProgress True alone is
        ' enough to exit.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' When True, this click on B2 finishes a move.
            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Must precede PerformClick, which runs the button's handlers immediately.
                Target_Move = Man.Tag
                ' ############################################ test Make Move vanuit formulier
                btn_make_move.PerformClick()

                ' Frame hidden once the move has been submitted.
                focuskader.Visible = False
                ' Next click returns to the selection path.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                Target_Move = Man.Tag
                ' Target_Move doubles as the lookup key here.
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' Example: CurrentPlayer "Zwart" on a "Geen" field passes the first test and
                ' nothing happens.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then

                Else
                    ' Only an opponent's field reaches this message.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")


                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Right click uses the Tag without touching Target_Move.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            ' Unknown codes leave the Owner line blank.
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Shows Veld, owner, Waarde and Max for B2.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' No repositioning while the frame is visible.
    ''' </summary>
    Private Sub vB2_MouseHover(sender As Object, e As EventArgs) Handles pictureB2.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ' ##########################################################################################
    ' ###################################################################################  B3
    ' ########################################################## MAIN MOUSE ACTION

    Private Sub vB3_MouseEnter(sender As Object, e As EventArgs) Handles pictureB3.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Entry into B3 always calls SetDropToegestaanJN.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vB3_Mouseleave(sender As Object, e As EventArgs) Handles pictureB3.MouseLeave
        ' Leaving B3 always calls HideFocusFrame.
        HideFocusFrame()
    End Sub
    Private Sub vB3_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB3.MouseDown
        ' Same guard as the other squares.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Stored before the synchronous PerformClick.
                Target_Move = Man.Tag
                ' ############################################ test Make Move vanuit formulier
                btn_make_move.PerformClick()

                focuskader.Visible = False
                ' Prevents a double submission from B3.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                Target_Move = Man.Tag
                ' Index lookup for B3.
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' Unowned or own field: no action.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then

                Else
                    ' Warning for a B3 field owned by the other player.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")


                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Inspecting B3 leaves Target_Move unchanged.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Four-line text for B3's field properties.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub
    ''' <summary>
    ''' Hover acts only while focuskader is hidden.
    ''' </summary>
    Private Sub vB3_MouseHover(sender As Object, e As EventArgs) Handles pictureB3.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ' ##########################################################################################
    ' ###################################################################################  B4
    ' ########################################################## MAIN MOUSE ACTION

    Private Sub vB4_MouseEnter(sender As Object, e As EventArgs) Handles pictureB4.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Called on each entry into B4.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vB4_Mouseleave(sender As Object, e As EventArgs) Handles pictureB4.MouseLeave
        ' Frame hidden when the pointer leaves B4.
        HideFocusFrame()
    End Sub
    Private Sub vB4_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB4.MouseDown
        ' Exits on MoveInProgress, or on Zwart's turn against a non-"Human" Opponent.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Set before PerformClick so the move targets B4.
                Target_Move = Man.Tag
                ' ############################################ test Make Move vanuit formulier
                btn_make_move.PerformClick()

                focuskader.Visible = False
                ' Cleared so B4 isn't submitted twice.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                Target_Move = Man.Tag
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' Accepts "Geen" or CurrentPlayer's own colour.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then

                Else
                    ' Only an opponent-owned B4 triggers this.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")

                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Lookup by Tag; no change to Target_Move.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Waarde and Max shown as stored.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")

        End If
    End Sub
    ''' <summary>
    ''' Skipped while the frame is visible.
    ''' </summary>
    Private Sub vB4_MouseHover(sender As Object, e As EventArgs) Handles pictureB4.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ' ##########################################################################################
    ' ###################################################################################  B5
    ' ########################################################## MAIN MOUSE ACTION
    Private Sub vB5_MouseEnter(sender As Object, e As EventArgs) Handles pictureB5.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Each entry into B5 calls SetDropToegestaanJN.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vB5_Mouseleave(sender As Object, e As EventArgs) Handles pictureB5.MouseLeave
        ' HideFocusFrame on leaving B5.
        HideFocusFrame()
    End Sub
    Private Sub vB5_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB5.MouseDown
        ' Same combined turn and progress guard.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then

            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Must be set before the button's synchronous Click.
                Target_Move = Man.Tag
                ' ############################################ test Make Move vanuit formulier
                btn_make_move.PerformClick()

                focuskader.Visible = False
                ' Reset after submission.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                Target_Move = Man.Tag
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' Own or empty B5 passes silently.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then

                Else
                    ' Warning when B5 belongs to the opponent.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")

                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Right-click lookup leaves Target_Move alone.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Properties text for B5.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Hover moves the frame only when it is hidden.
    ''' </summary>
    Private Sub vB5_MouseHover(sender As Object, e As EventArgs) Handles pictureB5.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ' ##########################################################################################
    ' ###################################################################################  B6
    ' ########################################################## MAIN MOUSE ACTION
    Private Sub vB6_MouseEnter(sender As Object, e As EventArgs) Handles pictureB6.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Called on each entry into B6.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vB6_Mouseleave(sender As Object, e As EventArgs) Handles pictureB6.MouseLeave
        ' Leaving B6 hides the frame.
        HideFocusFrame()
    End Sub
    Private Sub vB6_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureB6.MouseDown
        ' Same guard as the other MouseDown handlers.
        If Not (Opponent = "Human") And CurrentPlayer = "Zwart" Or MoveInProgress = True Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If ZetMetMuisToegestaan Then
                Dim Man As PictureBox = CType(sender, PictureBox)
                ' Stored before PerformClick so the move uses B6.
                Target_Move = Man.Tag
                ' ############################################ test Make Move vanuit formulier
                btn_make_move.PerformClick()

                focuskader.Visible = False
                ' Cleared to prevent a repeat submission.
                ZetMetMuisToegestaan = False
            Else
                Dim Man As PictureBox = CType(sender, PictureBox)
                Target_Move = Man.Tag
                Dim ind = MatrixPos4KwadrantMember(Target_Move)
                ' Accepts an unowned field or CurrentPlayer's own.
                If MatrixPos(ind).Kleur = "Geen" Or MatrixPos(ind).Kleur = CurrentPlayer Then

                Else
                    ' Reached only for an opponent-owned B6.
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")

                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Man As PictureBox = CType(sender, PictureBox)
            ' Tag lookup without touching Target_Move.
            Dim ind = MatrixPos4KwadrantMember(Man.Tag)
            Dim kleur As String = ""
            Select Case MatrixPos(ind).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Properties text for B6.
            Dim Properties As String = "Field : " & MatrixPos(ind).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & MatrixPos(ind).Waarde & vbLf & "Maximum Value : " & MatrixPos(ind).Max
            MsgBox(Properties, MsgBoxStyle.Information, "Field Properties:")
        End If
    End Sub

    ''' <summary>
    ''' Ignored while focuskader is visible.
    ''' </summary>
    Private Sub vB6_MouseHover(sender As Object, e As EventArgs) Handles pictureB6.MouseHover
        ' ##### kader beweegt mee met mouse (hover)
        If focuskader.Visible Then
        Else
            Dim veld As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(veld)
        End If
    End Sub

    ' ##########################################################################################
    ' ###################################################################################  B7
    ' ########################################################## MAIN MOUSE ACTION
    Private Sub vB7_MouseEnter(sender As Object, e As EventArgs) Handles pictureB7.MouseEnter
        ' ##### kader beweegt mee met mouse
        Dim veld As PictureBox = CType(sender, PictureBox)
        ' Entry into B7 calls SetDropToegestaanJN with B7's PictureBox.
        SetDropToegestaanJN(veld)
    End Sub
    Private Sub vB7_Mouseleave(sender As Object, e As EventArgs) Handles pictureB7.MouseLeave
        ' Leaving B7 calls HideFocusFrame, pairing with the entry call.
        HideFocusFrame()
    End Sub

End Class
