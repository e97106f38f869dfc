' Handles the form's input events: starting a computer-versus-computer demo, resetting the cursor
' when the pointer reaches controls off the board, saving the chosen response delay, and mouse
' input on board squares A1 to A7. Each square's PictureBox Tag holds its field, and
' MatrixPos4KwadrantMember turns that tag into an index into MatrixPos, whose entries carry owner
' colour (Kleur), current value (Waarde), maximum (Max) and field (Veld), as the right-click
' dialog labels them. Entering or hovering a square calls SetDropToegestaanJN and leaving it calls
' HideFocusFrame. A left click then either passes the tag to btn_make_move through Target_Move or,
' when ZetMetMuisToegestaan is false, checks the square's owner. A right click only reports the
' square's properties and changes no game state.
Option Explicit On

Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

#Region "btn_demo_Click"
    ''' <summary>
    ''' Refuses the demo in person-to-person mode. Otherwise it resets the board and hands control
    ''' to doAutoplay with Zwart to move. When a game is running, the user must confirm before
    ''' anything is reset.
    ''' </summary>
    Private Sub btn_demo_Click(sender As Object, e As EventArgs) Handles btn_demo.Click
        If rb_man_to_man.Checked Then
            MsgBox("Cannot autoplay Person to Person, only computer vs computer.",
        vbInformation, "Sorry")
            Return
        End If
        If GameInProgress Then
            ' The dialog's result decides the outcome. Only the OK or Yes results match a case.
            ' Cancel or any other returned button falls out of the Select Case, so the running
            ' game, Autoplay and CurrentPlayer stay exactly as they were.
            Select Case MsgBox("Do you wish to abandon the current game?", _
                   vbOKCancel + vbQuestion + vbAbortRetryIgnore,
                   "Game interrupted by User")
                Case vbOK, vbYes
                    ' Autoplay is switched on before Resetgame runs, so the reset already sees
                    ' autoplay mode. In this branch GameInProgress is cleared after the reset,
                    ' while the branch below clears it before.
                    Autoplay = True
                    Resetgame()
                    GameInProgress = False
                    btn_new_game.Focus()
                    ' CurrentPlayer is assigned immediately before doAutoplay, so the demo starts
                    ' with Zwart to move whatever side was to move in the abandoned game.
                    CurrentPlayer = "Zwart"
                    doAutoplay()
            End Select
        Else
            ' No game is running, so the demo starts without a question and runs the same steps as
            ' the confirmed branch.
            Autoplay = True
            GameInProgress = False
            Resetgame()
            btn_new_game.Focus()
            CurrentPlayer = "Zwart"
            doAutoplay()
        End If
    End Sub
#End Region
#Region "Xplosion_MouseEnter"
    Private Sub Xplosion_MouseEnter(sender As Object, e As EventArgs) Handles MyBase.MouseEnter

        ' A child control that sets no Cursor of its own shows its parent's cursor. Resetting the
        ' form's Cursor here therefore puts the normal arrow back when the pointer leaves the
        ' board for the form background. The handlers below do the same for the group boxes, the
        ' opponent and speed radio buttons, and the panel.
        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "play_group_MouseEnter"
    Private Sub play_group_MouseEnter(sender As Object, e As EventArgs) Handles play_group.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "group_last_moves_MouseEnter"
    Private Sub group_last_moves_MouseEnter(sender As Object, e As EventArgs) Handles group_last_moves.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "group_opponent_MouseEnter"
    Private Sub group_opponent_MouseEnter(sender As Object, e As EventArgs) Handles group_opponent.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "group_speed_MouseEnter"
    Private Sub group_speed_MouseEnter(sender As Object, e As EventArgs) Handles group_speed.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_fast_MouseEnter"
    Private Sub rb_fast_MouseEnter(sender As Object, e As EventArgs) Handles rb_fast.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_immediate_MouseEnter"
    Private Sub rb_immediate_MouseEnter(sender As Object, e As EventArgs) Handles rb_immediate.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_man_to_man_MouseEnter"
    Private Sub rb_man_to_man_MouseEnter(sender As Object, e As EventArgs) Handles rb_man_to_man.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_mister_cheat_MouseEnter"
    Private Sub rb_mister_cheat_MouseEnter(sender As Object, e As EventArgs) Handles rb_mister_cheat.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_mister_random_MouseEnter"
    Private Sub rb_mister_random_MouseEnter(sender As Object, e As EventArgs) Handles rb_mister_random.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_mister_tactics_MouseEnter"
    Private Sub rb_mister_tactics_MouseEnter(sender As Object, e As EventArgs) Handles rb_mister_tactics.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_slow_MouseEnter"
    Private Sub rb_slow_MouseEnter(sender As Object, e As EventArgs) Handles rb_slow.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_very_slow_MouseEnter"
    Private Sub rb_very_slow_MouseEnter(sender As Object, e As EventArgs) Handles rb_very_slow.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "Panel1_MouseEnter"
    Private Sub Panel1_MouseEnter(sender As Object, e As EventArgs) Handles Panel1.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl1_MouseEnter"
    ''' <summary>
    ''' The row labels lbl1 to lbl8 and the column labels lblA to lblH get the same reset, so
    ''' crossing a board-edge label also restores the arrow.
    ''' </summary>
    Private Sub lbl1_MouseEnter(sender As Object, e As EventArgs) Handles lbl1.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl2_MouseEnter"
    Private Sub lbl2_MouseEnter(sender As Object, e As EventArgs) Handles lbl2.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl3_MouseEnter"
    Private Sub lbl3_MouseEnter(sender As Object, e As EventArgs) Handles lbl3.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl4_MouseEnter"
    Private Sub lbl4_MouseEnter(sender As Object, e As EventArgs) Handles lbl4.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl5_MouseEnter"
    Private Sub lbl5_MouseEnter(sender As Object, e As EventArgs) Handles lbl5.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl6_MouseEnter"
    Private Sub lbl6_MouseEnter(sender As Object, e As EventArgs) Handles lbl6.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl7_MouseEnter"
    Private Sub lbl7_MouseEnter(sender As Object, e As EventArgs) Handles lbl7.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lbl8_MouseEnter"
    Private Sub lbl8_MouseEnter(sender As Object, e As EventArgs) Handles lbl8.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblA_MouseEnter"
    Private Sub lblA_MouseEnter(sender As Object, e As EventArgs) Handles lblA.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblB_MouseEnter"
    Private Sub lblB_MouseEnter(sender As Object, e As EventArgs) Handles lblB.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblC_MouseEnter"
    Private Sub lblC_MouseEnter(sender As Object, e As EventArgs) Handles lblC.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblD_MouseEnter"
    Private Sub lblD_MouseEnter(sender As Object, e As EventArgs) Handles lblD.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblE_MouseEnter"
    Private Sub lblE_MouseEnter(sender As Object, e As EventArgs) Handles lblE.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblF_MouseEnter"
    Private Sub lblF_MouseEnter(sender As Object, e As EventArgs) Handles lblF.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblG_MouseEnter"
    Private Sub lblG_MouseEnter(sender As Object, e As EventArgs) Handles lblG.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "lblH_MouseEnter"
    Private Sub lblH_MouseEnter(sender As Object, e As EventArgs) Handles lblH.MouseEnter

        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "rb_very_noticable_delay_CheckedChanged"
    Private Sub rb_very_noticable_delay_CheckedChanged(sender As Object, e As EventArgs) Handles rb_very_noticable_delay.CheckedChanged

        ' CheckedChanged fires for the button being checked and again for the button being
        ' unchecked. The Checked test lets only the newly selected delay button write. Example:
        ' switching from the 500 option to this one stores 1000, and the 500 button's own event
        ' writes nothing.
        If rb_very_noticable_delay.Checked Then
            ' The setting is stored as text, while ResponseTime holds the number. Both get the
            ' same value, 1000 here. My.Settings.Save keeps the choice for later runs, and
            ' ResponseTime applies it to the running session at once.
            My.Settings.Response_time = "1000"
            My.Settings.Save()
            ResponseTime = 1000
            My.Settings.Save()
        End If

    End Sub
#End Region
#Region "rb_noticable_delay_CheckedChanged"
    Private Sub rb_noticable_delay_CheckedChanged(sender As Object, e As EventArgs) Handles rb_noticable_delay.CheckedChanged

        If rb_noticable_delay.Checked Then
            ' Same pattern for the 500 option: text in My.Settings for later runs and the number
            ' in ResponseTime for now.
            My.Settings.Response_time = "500"
            My.Settings.Save()
            ResponseTime = 500
            My.Settings.Save()
        End If

    End Sub
#End Region
#Region "rb_immediate_response_CheckedChanged"
    Private Sub rb_immediate_response_CheckedChanged(sender As Object, e As EventArgs) Handles rb_immediate_response.CheckedChanged

        If rb_immediate_response.Checked Then
            ' The immediate option stores 0 in both places.
            My.Settings.Response_time = "0"
            My.Settings.Save()
            ResponseTime = 0
            My.Settings.Save()
        End If

    End Sub
#End Region
#Region "vA1_MouseEnter"
    Private Sub vA1_MouseEnter(sender As Object, e As EventArgs) Handles pictureA1.MouseEnter
        ' The CType cast is safe here because the Handles clause wires this handler only to
        ' pictureA1. The PictureBox itself, not just its tag, goes to SetDropToegestaanJN.
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub
#End Region
#Region "vA1_Mouseleave"
    Private Sub vA1_Mouseleave(sender As Object, e As EventArgs) Handles pictureA1.MouseLeave
        ' MouseLeave is the counterpart of the SetDropToegestaanJN call made on MouseEnter, and
        ' every square shown here pairs the two the same way.
        HideFocusFrame()
    End Sub
#End Region
#Region "vA1_MouseDown"
    Private Sub vA1_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA1.MouseDown
        ' And binds tighter than Or, so this reads (Opponent <> "Human" And CurrentPlayer =
        ' "Zwart") Or MoveInProgress. Because VB And and Or do not short-circuit, every comparison
        ' is evaluated. Example: Opponent "Human", CurrentPlayer "Zwart" and MoveInProgress False
        ' give False Or False, so the click is handled. The guard covers every mouse button, right
        ' click included.
        If Opponent <> "Human" And CurrentPlayer = "Zwart" Or MoveInProgress Then Return '<< !!!
        '------------------------------------------------------------------------------------------
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                ' ZetMetMuisToegestaan routes the left click. True makes the move on this square;
                ' false only checks whether a warning is due.
                If ZetMetMuisToegestaan Then
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    ' Target_Move is assigned before PerformClick, which raises btn_make_move's
                    ' Click event synchronously. The event's handlers therefore run with the field
                    ' already holding this square's tag, and they finish before the next two lines
                    ' run.
                    Target_Move = CStr(Source.Tag)
                    btn_make_move.PerformClick()
                    ' Hiding the frame and clearing the flag after the move means a second left
                    ' click on the same square takes the checking branch. It stays that way until
                    ' the flag is set true again.
                    focuskader.Visible = False
                    ZetMetMuisToegestaan = False
                Else
                    '- Geen zet met beuk toegestaan -
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    ' An empty square (Kleur "Geen") or one already owned by CurrentPlayer returns
                    ' silently. Any other Kleur reaches the warning. Example: CurrentPlayer "Wit"
                    ' clicking a "Zwart" square gets "Illegal move", while clicking a "Wit" square
                    ' shows nothing.
                    Dim Pos4MatrixPos As Long = MatrixPos4KwadrantMember(Target_Move)
                    If MatrixPos(Pos4MatrixPos).Kleur = "Geen" _
                        Or MatrixPos(Pos4MatrixPos).Kleur = CurrentPlayer Then Return '<< !!!
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            Case Windows.Forms.MouseButtons.Right
                Dim Source As PictureBox = CType(sender, PictureBox)
                ' Right click looks up the same MatrixPos entry through the tag but only reads it.
                ' It does not touch Target_Move or the flag.
                Dim PosInMatrix As Long = MatrixPos4KwadrantMember(CStr(Source.Tag))
                Dim Color As String = ""
                ' A Kleur other than the three listed matches no case, so Color stays an empty
                ' string and the Owner line shows nothing after the colon.
                Select Case MatrixPos(PosInMatrix).Kleur
                    Case "Wit"
                        Color = "White"
                    Case "Zwart"
                        Color = "Black"
                    Case "Geen"
                        Color = "None"
                End Select
                ' The four lines are joined with vbLf. The & operator turns Waarde and Max into
                ' text. Example: a square holding 2 with maximum 3 shows "Current Value : 2" and
                ' "Maximum Value : 3".
                Dim MsgToShow As String = "Field : " & MatrixPos(PosInMatrix).Veld _
                                            & vbLf & "Owner : " & Color _
                                            & vbLf & "Current Value : " & MatrixPos(PosInMatrix).Waarde _
                                            & vbLf & "Maximum Value : " & MatrixPos(PosInMatrix).Max
                MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
        End Select
    End Sub
#End Region
#Region "vA1_MouseHover"
    Private Sub vA1_MouseHover(sender As Object, e As EventArgs) Handles pictureA1.MouseHover
        ' MouseHover fires once the pointer rests on the square. While the focus frame is visible,
        ' the check made on MouseEnter still stands. After a left click has hidden the frame,
        ' resting on the square runs SetDropToegestaanJN again, without the pointer having to
        ' leave and re-enter.
        If focuskader.Visible = True Then Return
        '----------------------------------------------------------
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub

#End Region


#Region "vA2_MouseEnter"
    ''' <summary>
    ''' Square A2 repeats the A1 handlers line for line. Only the control in each Handles clause
    ''' differs, so a change to one square's logic has to be copied into each of these blocks.
    ''' </summary>
    Private Sub vA2_MouseEnter(sender As Object, e As EventArgs) Handles pictureA2.MouseEnter
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub
#End Region
#Region "vA2_Mouseleave"
    Private Sub vA2_Mouseleave(sender As Object, e As EventArgs) Handles pictureA2.MouseLeave
        HideFocusFrame()
    End Sub
#End Region
#Region "vA2_MouseDown"
    Private Sub vA2_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA2.MouseDown
        ' Worked case: with any opponent other than "Human", CurrentPlayer "Wit" and
        ' MoveInProgress False, the guard is False, so the click is handled. If MoveInProgress is
        ' True, the click is ignored whoever is to move.
        If Opponent <> "Human" And CurrentPlayer = "Zwart" Or MoveInProgress Then Return '<< !!!
        '------------------------------------------------------------------------------------------
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If ZetMetMuisToegestaan Then
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    ' Swapping these two lines would raise the button's click while Target_Move
                    ' still holds the previously clicked square's tag.
                    btn_make_move.PerformClick()
                    focuskader.Visible = False
                    ZetMetMuisToegestaan = False
                Else
                    '- Geen zet met beuk toegestaan -
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    Dim Pos4MatrixPos As Long = MatrixPos4KwadrantMember(Target_Move)
                    ' Kleur "Geen" ends the handler quietly, so a click on an empty square in the
                    ' checking branch gives no feedback at all.
                    If MatrixPos(Pos4MatrixPos).Kleur = "Geen" _
                        Or MatrixPos(Pos4MatrixPos).Kleur = CurrentPlayer Then Return '<< !!!
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            Case Windows.Forms.MouseButtons.Right
                Dim Source As PictureBox = CType(sender, PictureBox)
                Dim PosInMatrix As Long = MatrixPos4KwadrantMember(CStr(Source.Tag))
                Dim Color As String = ""
                Select Case MatrixPos(PosInMatrix).Kleur
                    Case "Wit"
                        Color = "White"
                    Case "Zwart"
                        Color = "Black"
                    Case "Geen"
                        Color = "None"
                End Select
                Dim MsgToShow As String = "Field : " & MatrixPos(PosInMatrix).Veld _
                                            & vbLf & "Owner : " & Color _
                                            & vbLf & "Current Value : " & MatrixPos(PosInMatrix).Waarde _
                                            & vbLf & "Maximum Value : " & MatrixPos(PosInMatrix).Max
                ' The dialog is modal and the branch changes nothing, so inspecting a square never
                ' affects whose turn it is.
                MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
        End Select
    End Sub
#End Region
#Region "vA2_MouseHover"
    Private Sub vA2_MouseHover(sender As Object, e As EventArgs) Handles pictureA2.MouseHover
        ' As on A1, the hover check runs only while the focus frame is hidden.
        If focuskader.Visible = True Then Return
        '----------------------------------------------------------
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub

#End Region


#Region "vA3_MouseEnter"
    ''' <summary>
    ''' Square A3 follows the same enter, leave, down and hover pattern.
    ''' </summary>
    Private Sub vA3_MouseEnter(sender As Object, e As EventArgs) Handles pictureA3.MouseEnter
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub
#End Region
#Region "vA3_Mouseleave"
    Private Sub vA3_Mouseleave(sender As Object, e As EventArgs) Handles pictureA3.MouseLeave
        HideFocusFrame()
    End Sub
#End Region
#Region "vA3_MouseDown"
    Private Sub vA3_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA3.MouseDown
        ' A click that passes the guard with a button other than left or right, such as the middle
        ' button, matches no case in the Select Case below and does nothing.
        If Opponent <> "Human" And CurrentPlayer = "Zwart" Or MoveInProgress Then Return '<< !!!
        '------------------------------------------------------------------------------------------
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If ZetMetMuisToegestaan Then
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    ' If a handler of the make-move click throws, the two lines after PerformClick
                    ' do not run, so the frame stays visible and ZetMetMuisToegestaan stays true.
                    btn_make_move.PerformClick()
                    focuskader.Visible = False
                    ZetMetMuisToegestaan = False
                Else
                    '- Geen zet met beuk toegestaan -
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    Dim Pos4MatrixPos As Long = MatrixPos4KwadrantMember(Target_Move)
                    ' Example: CurrentPlayer "Zwart" clicking a square whose Kleur is "Zwart"
                    ' returns without a message, just as an empty square does.
                    If MatrixPos(Pos4MatrixPos).Kleur = "Geen" _
                        Or MatrixPos(Pos4MatrixPos).Kleur = CurrentPlayer Then Return '<< !!!
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            Case Windows.Forms.MouseButtons.Right
                Dim Source As PictureBox = CType(sender, PictureBox)
                Dim PosInMatrix As Long = MatrixPos4KwadrantMember(CStr(Source.Tag))
                Dim Color As String = ""
                Select Case MatrixPos(PosInMatrix).Kleur
                    Case "Wit"
                        Color = "White"
                    Case "Zwart"
                        Color = "Black"
                    Case "Geen"
                        Color = "None"
                End Select
                Dim MsgToShow As String = "Field : " & MatrixPos(PosInMatrix).Veld _
                                            & vbLf & "Owner : " & Color _
                                            & vbLf & "Current Value : " & MatrixPos(PosInMatrix).Waarde _
                                            & vbLf & "Maximum Value : " & MatrixPos(PosInMatrix).Max
                ' MsgBox blocks until it is dismissed, and the board state is the same before and
                ' after.
                MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
        End Select
    End Sub
#End Region
#Region "vA3_MouseHover"
    Private Sub vA3_MouseHover(sender As Object, e As EventArgs) Handles pictureA3.MouseHover
        ' The early return depends only on focuskader.Visible, not on which square showed the
        ' frame.
        If focuskader.Visible = True Then Return
        '----------------------------------------------------------
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub

#End Region


#Region "vA4_MouseEnter"
    ''' <summary>
    ''' Square A4 wires the same four handlers to pictureA4.
    ''' </summary>
    Private Sub vA4_MouseEnter(sender As Object, e As EventArgs) Handles pictureA4.MouseEnter
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub
#End Region
#Region "vA4_Mouseleave"
    Private Sub vA4_Mouseleave(sender As Object, e As EventArgs) Handles pictureA4.MouseLeave
        HideFocusFrame()
    End Sub
#End Region
#Region "vA4_MouseDown"
    Private Sub vA4_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA4.MouseDown
        ' The guard is tested before e.Button is read, so while a move is in progress even a
        ' right-click inspection of A4 is refused.
        If Opponent <> "Human" And CurrentPlayer = "Zwart" Or MoveInProgress Then Return '<< !!!
        '------------------------------------------------------------------------------------------
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If ZetMetMuisToegestaan Then
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    ' Target_Move keeps A4's tag after the click has been handled.
                    btn_make_move.PerformClick()
                    focuskader.Visible = False
                    ZetMetMuisToegestaan = False
                Else
                    '- Geen zet met beuk toegestaan -
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    Dim Pos4MatrixPos As Long = MatrixPos4KwadrantMember(Target_Move)
                    ' The index from MatrixPos4KwadrantMember is used directly into MatrixPos, so
                    ' the tag must map to a valid entry.
                    If MatrixPos(Pos4MatrixPos).Kleur = "Geen" _
                        Or MatrixPos(Pos4MatrixPos).Kleur = CurrentPlayer Then Return '<< !!!
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            Case Windows.Forms.MouseButtons.Right
                Dim Source As PictureBox = CType(sender, PictureBox)
                Dim PosInMatrix As Long = MatrixPos4KwadrantMember(CStr(Source.Tag))
                Dim Color As String = ""
                Select Case MatrixPos(PosInMatrix).Kleur
                    Case "Wit"
                        Color = "White"
                    Case "Zwart"
                        Color = "Black"
                    Case "Geen"
                        Color = "None"
                End Select
                Dim MsgToShow As String = "Field : " & MatrixPos(PosInMatrix).Veld _
                                            & vbLf & "Owner : " & Color _
                                            & vbLf & "Current Value : " & MatrixPos(PosInMatrix).Waarde _
                                            & vbLf & "Maximum Value : " & MatrixPos(PosInMatrix).Max
                ' The Field line shows Veld from the matrix entry, not the PictureBox Tag, so the
                ' two could differ if the mapping differed.
                MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
        End Select
    End Sub
#End Region
#Region "vA4_MouseHover"
    Private Sub vA4_MouseHover(sender As Object, e As EventArgs) Handles pictureA4.MouseHover
        ' Hover on A4 re-runs SetDropToegestaanJN only when no frame is showing.
        If focuskader.Visible = True Then Return
        '----------------------------------------------------------
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub

#End Region


#Region "vA5_MouseEnter"
    ''' <summary>
    ''' Square A5 wires the same handlers to pictureA5.
    ''' </summary>
    Private Sub vA5_MouseEnter(sender As Object, e As EventArgs) Handles pictureA5.MouseEnter
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub
#End Region
#Region "vA5_Mouseleave"
    Private Sub vA5_Mouseleave(sender As Object, e As EventArgs) Handles pictureA5.MouseLeave
        HideFocusFrame()
    End Sub
#End Region
#Region "vA5_MouseDown"
    Private Sub vA5_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA5.MouseDown
        ' With Opponent "Human", the first part of the guard is always False, so only
        ' MoveInProgress can block a click. Both players can then use the mouse on their turns.
        If Opponent <> "Human" And CurrentPlayer = "Zwart" Or MoveInProgress Then Return '<< !!!
        '------------------------------------------------------------------------------------------
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If ZetMetMuisToegestaan Then
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    ' The frame and flag are reset only in this branch. The checking branch below
                    ' leaves both untouched.
                    btn_make_move.PerformClick()
                    focuskader.Visible = False
                    ZetMetMuisToegestaan = False
                Else
                    '- Geen zet met beuk toegestaan -
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    Dim Pos4MatrixPos As Long = MatrixPos4KwadrantMember(Target_Move)
                    ' With CurrentPlayer "Wit", a square owned by "Zwart" reaches the warning, and
                    ' the warning is the only effect: nothing is moved or reset.
                    If MatrixPos(Pos4MatrixPos).Kleur = "Geen" _
                        Or MatrixPos(Pos4MatrixPos).Kleur = CurrentPlayer Then Return '<< !!!
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            Case Windows.Forms.MouseButtons.Right
                Dim Source As PictureBox = CType(sender, PictureBox)
                Dim PosInMatrix As Long = MatrixPos4KwadrantMember(CStr(Source.Tag))
                Dim Color As String = ""
                Select Case MatrixPos(PosInMatrix).Kleur
                    Case "Wit"
                        Color = "White"
                    Case "Zwart"
                        Color = "Black"
                    Case "Geen"
                        Color = "None"
                End Select
                Dim MsgToShow As String = "Field : " & MatrixPos(PosInMatrix).Veld _
                                            & vbLf & "Owner : " & Color _
                                            & vbLf & "Current Value : " & MatrixPos(PosInMatrix).Waarde _
                                            & vbLf & "Maximum Value : " & MatrixPos(PosInMatrix).Max
                MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
        End Select
    End Sub
#End Region
#Region "vA5_MouseHover"
    Private Sub vA5_MouseHover(sender As Object, e As EventArgs) Handles pictureA5.MouseHover
        If focuskader.Visible = True Then Return
        '----------------------------------------------------------
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub

#End Region


#Region "vA6_MouseEnter"
    ''' <summary>
    ''' Square A6 wires the same handlers to pictureA6.
    ''' </summary>
    Private Sub vA6_MouseEnter(sender As Object, e As EventArgs) Handles pictureA6.MouseEnter
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub
#End Region
#Region "vA6_Mouseleave"
    Private Sub vA6_Mouseleave(sender As Object, e As EventArgs) Handles pictureA6.MouseLeave
        HideFocusFrame()
    End Sub
#End Region
#Region "vA6_MouseDown"
    Private Sub vA6_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureA6.MouseDown
        ' MoveInProgress alone is enough to block the click, because it is joined by Or to the
        ' whole turn test.
        If Opponent <> "Human" And CurrentPlayer = "Zwart" Or MoveInProgress Then Return '<< !!!
        '------------------------------------------------------------------------------------------
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                If ZetMetMuisToegestaan Then
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    ' PerformClick is the only way a mouse click here turns into a move. The
                    ' square handler does not change the matrix itself.
                    btn_make_move.PerformClick()
                    focuskader.Visible = False
                    ZetMetMuisToegestaan = False
                Else
                    '- Geen zet met beuk toegestaan -
                    Dim Source As PictureBox = CType(sender, PictureBox)
                    Target_Move = CStr(Source.Tag)
                    Dim Pos4MatrixPos As Long = MatrixPos4KwadrantMember(Target_Move)
                    ' Reaching the warning needs a square whose Kleur is neither "Geen" nor
                    ' CurrentPlayer's string.
                    If MatrixPos(Pos4MatrixPos).Kleur = "Geen" _
                        Or MatrixPos(Pos4MatrixPos).Kleur = CurrentPlayer Then Return '<< !!!
                    MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
                End If
            Case Windows.Forms.MouseButtons.Right
                Dim Source As PictureBox = CType(sender, PictureBox)
                Dim PosInMatrix As Long = MatrixPos4KwadrantMember(CStr(Source.Tag))
                Dim Color As String = ""
                Select Case MatrixPos(PosInMatrix).Kleur
                    Case "Wit"
                        Color = "White"
                    Case "Zwart"
                        Color = "Black"
                    Case "Geen"
                        Color = "None"
                End Select
                Dim MsgToShow As String = "Field : " & MatrixPos(PosInMatrix).Veld _
                                            & vbLf & "Owner : " & Color _
                                            & vbLf & "Current Value : " & MatrixPos(PosInMatrix).Waarde _
                                            & vbLf & "Maximum Value : " & MatrixPos(PosInMatrix).Max
                ' The title "Field Properties:" is fixed, so the square is identified only by the
                ' Field line in the message body.
                MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
        End Select
    End Sub
#End Region
#Region "vA6_MouseHover"
    Private Sub vA6_MouseHover(sender As Object, e As EventArgs) Handles pictureA6.MouseHover
        ' This return keeps a long rest on A6 from repeating the entry check while the frame is
        ' up.
        If focuskader.Visible = True Then Return
        '----------------------------------------------------------
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub

#End Region


#Region "vA7_MouseEnter"
    ''' <summary>
    ''' Square A7 gets the same entry call to SetDropToegestaanJN as the other squares.
    ''' </summary>
    Private Sub vA7_MouseEnter(sender As Object, e As EventArgs) Handles pictureA7.MouseEnter
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub
#End Region
#Region "vA7_Mouseleave"
    Private Sub vA7_Mouseleave(sender As Object, e As EventArgs) Handles pictureA7.MouseLeave
        ' Leaving A7 calls HideFocusFrame like the other squares.
        HideFocusFrame()
    End Sub
#End Region

End Class
