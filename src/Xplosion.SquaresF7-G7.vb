' Handles mouse input for the board squares f7 through g7 on the game form, each square being a
' PictureBox whose Tag identifies its field. Entering or hovering a square passes that PictureBox
' to SetDropToegestaanJN, and leaving it calls HideFocusFrame. A left press submits a move when
' GameState.ZetMetMuisToegestaan is set: it stores the square's Tag in GameState.Target_Move and
' then clicks btn_make_move. Otherwise a left press only warns when the square belongs to the
' other colour. A right press shows the field's name, owner, current value and maximum from
' GameState.MatrixPos. Presses are ignored while GameState.MoveInProgress is true, and also when
' it is Zwart's turn against any opponent other than "Human".
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

#Region "Events"

#Region "Mouse Events"


#Region "Vak f7"
    ''' <summary>
    ''' Press on f7, the pattern every MouseDown handler in this file repeats. The left button
    ''' either plays a move or checks ownership. The right button shows the field's details. Any
    ''' other button falls through both branches and does nothing.
    ''' </summary>
    Private Sub vF7_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureF7.MouseDown
        ' Or evaluates both sides, and the handler goes on if either is true. With Opponent
        ' "Human" any player may click. With another opponent, clicks pass only when CurrentPlayer
        ' is not "Zwart", so during Zwart's turn they are dropped silently.
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            ' A press during a running move is ignored entirely, so one move cannot start on top
            ' of another.
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' The flag decides whether this click plays a move or only checks ownership.
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        ' Target_Move is written before PerformClick, so a Click handler that
                        ' reads it sees this square's Tag.
                        GameState.Target_Move = vak.Tag
                        ' PerformClick raises btn_make_move's Click event synchronously, so that
                        ' work finishes before the next two lines run.
                        btn_make_move.PerformClick()
                        ' The focus frame is hidden and the flag cleared only after the move call
                        ' returns. The next left click then takes the checking branch until
                        ' something sets ZetMetMuisToegestaan to True again.
                        focuskader.Visible = False
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        ' Target_Move is overwritten here even though no move is made, so it keeps
                        ' this square's Tag afterwards.
                        GameState.Target_Move = vak.Tag
                        ' Converts the square's Tag into the index used for GameState.MatrixPos.
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' Warns only when the field belongs to the opponent. For example, with
                        ' CurrentPlayer "Wit" a field whose Kleur is "Zwart" gives the message. A
                        ' field that is "Geen" or "Wit" gives no message and no move.
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    ' The right button uses the Tag directly and leaves Target_Move untouched, so
                    ' inspecting a field does not change the pending target.
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    ' Translates the stored colour names for display. Any value other than the
                    ' three listed leaves Kleur as "", so the Owner line shows nothing after the
                    ' colon.
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    ' Joins the field name, owner, value and maximum with vbLf, so the message box
                    ' shows one property per line.
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    ' MsgBox is modal, so the handler waits here until the box is closed.
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' While the focus frame is visible, hovering does nothing. Once it has been hidden, a hover
    ''' over the square calls SetDropToegestaanJN again.
    ''' </summary>
    Private Sub vF7_MouseHover(sender As Object, e As EventArgs) Handles PictureF7.MouseHover
        If Not focuskader.Visible Then
            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If
    End Sub
#End Region


#Region "Vak f8"
    ''' <summary>
    ''' Entering f8 calls SetDropToegestaanJN every time, unlike the hover handler, which checks
    ''' focuskader first.
    ''' </summary>
    Private Sub vF8_MouseEnter(sender As Object, e As EventArgs) Handles PictureF8.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub
    ''' <summary>
    ''' Leaving the square hides the focus frame through HideFocusFrame, which also lets the next
    ''' hover over a square act again.
    ''' </summary>
    Private Sub vF8_Mouseleave(sender As Object, e As EventArgs) Handles PictureF8.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' Same rules as vF7_MouseDown, applied to PictureF8. The click is accepted only if the turn
    ''' gate passes and no move is running.
    ''' </summary>
    Private Sub vF8_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureF8.MouseDown
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' When set, this left click commits the move on f8 through btn_make_move.
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        ' Target_Move holds f8's Tag at this point, which is the value the button
                        ' click can read.
                        btn_make_move.PerformClick()
                        focuskader.Visible = False
                        ' Clearing the flag means a second left click right away only checks
                        ' ownership and does not play again.
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' Both colour tests run because Or does not short-circuit. The result is
                        ' the same as with OrElse, because the tests have no side effects.
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    ' The MatrixPos index comes from f8's Tag, the same value the left-click
                    ' branch would store.
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    ' Veld, Waarde and Max are joined with & into one string, so each is shown as
                    ' text.
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The hover handler repeats the enter handler's call, but only while focuskader is hidden.
    ''' </summary>
    Private Sub vF8_MouseHover(sender As Object, e As EventArgs) Handles PictureF8.MouseHover
        If Not focuskader.Visible Then
            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If
    End Sub

#End Region

#Region "Vak g1 "

    ''' <summary>
    ''' Entering g1 calls SetDropToegestaanJN for that square.
    ''' </summary>
    Private Sub vG1_MouseEnter(sender As Object, e As EventArgs) Handles PictureG1.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub
    ''' <summary>
    ''' Leaving g1 hides the focus frame.
    ''' </summary>
    Private Sub vG1_Mouseleave(sender As Object, e As EventArgs) Handles PictureG1.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' Press handler for g1, following the same gate, left-click and right-click rules as f7.
    ''' </summary>
    Private Sub vG1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureG1.MouseDown
        ' Clicks are dropped during Zwart's turn unless Opponent is "Human".
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' If ZetMetMuisToegestaan is False, the press never reaches btn_make_move and
                    ' only checks ownership.
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        ' The move goes through the button's Click path, not through a direct
                        ' call, so a mouse move and a button press share one route.
                        btn_make_move.PerformClick()
                        focuskader.Visible = False
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' An empty field or one the current player owns gives no feedback at all.
                        ' Only an opponent-owned field produces the warning.
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    ' For example, a g1 field with Kleur "Zwart" is shown as Owner : Black.
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Hover on g1 calls SetDropToegestaanJN again only when the focus frame is not showing.
    ''' </summary>
    Private Sub vG1_MouseHover(sender As Object, e As EventArgs) Handles PictureG1.MouseHover
        If Not focuskader.Visible Then
            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If
    End Sub

#End Region

#Region "Vak g2"
    ''' <summary>
    ''' Entering g2 passes its PictureBox to SetDropToegestaanJN.
    ''' </summary>
    Private Sub vG2_MouseEnter(sender As Object, e As EventArgs) Handles PictureG2.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub

    ''' <summary>
    ''' Leaving g2 calls HideFocusFrame.
    ''' </summary>
    Private Sub vG2_Mouseleave(sender As Object, e As EventArgs) Handles PictureG2.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' Press handler for g2, with the same rules as the other squares.
    ''' </summary>
    Private Sub vG2_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureG2.MouseDown
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            ' A running move blocks both the move and the right-click information box.
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' When the flag is set, g2 becomes the move target.
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        ' The move is made by raising btn_make_move's Click event after
                        ' Target_Move is set to g2's Tag.
                        btn_make_move.PerformClick()
                        focuskader.Visible = False
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        ' Even an ownership check leaves Target_Move pointing at g2 afterwards.
                        GameState.Target_Move = vak.Tag
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' With CurrentPlayer "Zwart", a g2 field marked "Wit" gives "Illegal
                        ' move", and one marked "Zwart" or "Geen" passes silently.
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    ' The owner text is the English form of the stored Dutch colour name.
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover on g2 acts only while focuskader is hidden.
    ''' </summary>
    Private Sub vG2_MouseHover(sender As Object, e As EventArgs) Handles PictureG2.MouseHover
        If Not focuskader.Visible Then

            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If

    End Sub
#End Region

#Region "Vak g3 "
    ''' <summary>
    ''' Entering g3 calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vG3_MouseEnter(sender As Object, e As EventArgs) Handles PictureG3.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub

    ''' <summary>
    ''' Leaving g3 hides the focus frame.
    ''' </summary>
    Private Sub vG3_Mouseleave(sender As Object, e As EventArgs) Handles PictureG3.MouseLeave
        HideFocusFrame()
    End Sub
    ''' <summary>
    ''' Press handler for g3, with the same rules as the other squares.
    ''' </summary>
    Private Sub vG3_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureG3.MouseDown
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' When set, this left press plays the move on g3.
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        btn_make_move.PerformClick()
                        focuskader.Visible = False
                        ' The flag is reset after the move, so the next left press only checks
                        ' ownership until the flag is set again.
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' The field is rejected only when Kleur differs from both "Geen" and
                        ' CurrentPlayer.
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    ' An unexpected Kleur value leaves the owner text empty and raises no error.
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover on g3 calls SetDropToegestaanJN only when the frame is hidden.
    ''' </summary>
    Private Sub vG3_MouseHover(sender As Object, e As EventArgs) Handles PictureG3.MouseHover
        If Not focuskader.Visible Then

            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If
    End Sub

#End Region

#Region "Vak g4"
    ''' <summary>
    ''' Entering g4 calls SetDropToegestaanJN every time.
    ''' </summary>
    Private Sub vG4_MouseEnter(sender As Object, e As EventArgs) Handles PictureG4.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub

    ''' <summary>
    ''' Leaving g4 calls HideFocusFrame.
    ''' </summary>
    Private Sub vG4_Mouseleave(sender As Object, e As EventArgs) Handles PictureG4.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' Press handler for g4, with the same rules as the other squares.
    ''' </summary>
    Private Sub vG4_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureG4.MouseDown
        ' Both sides of Or are evaluated here, and either one being true lets the click through.
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        ' Target_Move is set to g4's Tag before the button click so the move uses
                        ' this square.
                        GameState.Target_Move = vak.Tag
                        btn_make_move.PerformClick()
                        focuskader.Visible = False
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' The ownership check uses the same MatrixPos index as the right-click
                        ' information.
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    ' Maps the stored Kleur to the English owner text for the message.
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover on g4 acts only while the focus frame is hidden.
    ''' </summary>
    Private Sub vG4_MouseHover(sender As Object, e As EventArgs) Handles PictureG4.MouseHover
        If Not focuskader.Visible Then

            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If
    End Sub

#End Region

#Region "Vak g5"
    ''' <summary>
    ''' Entering g5 calls SetDropToegestaanJN.
    ''' </summary>
    Private Sub vG5_MouseEnter(sender As Object, e As EventArgs) Handles PictureG5.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub

    ''' <summary>
    ''' Leaving g5 hides the focus frame.
    ''' </summary>
    Private Sub vG5_Mouseleave(sender As Object, e As EventArgs) Handles PictureG5.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' Press handler for g5, with the same rules as the other squares.
    ''' </summary>
    Private Sub vG5_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureG5.MouseDown
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' The left click commits the move only when ZetMetMuisToegestaan is True.
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        btn_make_move.PerformClick()
                        focuskader.Visible = False
                        ' The flag is cleared after btn_make_move has finished its Click handling.
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' For example, with CurrentPlayer "Wit" and Kleur "Wit" there is no
                        ' warning and no move. A click on your own field while moves are not
                        ' allowed does nothing visible.
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    ' Shows the field's name, owner, current value and maximum, one per line.
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover on g5 is ignored while focuskader is visible.
    ''' </summary>
    Private Sub vG5_MouseHover(sender As Object, e As EventArgs) Handles PictureG5.MouseHover
        If Not focuskader.Visible Then

            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If
    End Sub


#End Region

#Region "Vak g6"

    ''' <summary>
    ''' Entering g6 calls SetDropToegestaanJN for that PictureBox.
    ''' </summary>
    Private Sub vG6_MouseEnter(sender As Object, e As EventArgs) Handles PictureG6.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub
    ''' <summary>
    ''' Leaving g6 calls HideFocusFrame.
    ''' </summary>
    Private Sub vG6_Mouseleave(sender As Object, e As EventArgs) Handles PictureG6.MouseLeave
        HideFocusFrame()
    End Sub

    ''' <summary>
    ''' Press handler for g6, with the same rules as the other squares.
    ''' </summary>
    Private Sub vG6_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureG6.MouseDown
        If GameState.Opponent = "Human" Or Not GameState.CurrentPlayer = "Zwart" Then
            ' Presses during a running move are ignored, including right clicks.
            If Not GameState.MoveInProgress Then
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    If GameState.ZetMetMuisToegestaan Then
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        ' Raises btn_make_move's Click event with Target_Move already holding g6's
                        ' Tag.
                        btn_make_move.PerformClick()
                        focuskader.Visible = False
                        GameState.ZetMetMuisToegestaan = False
                    Else
                        Dim vak As PictureBox = sender
                        GameState.Target_Move = vak.Tag
                        Dim pos As Long = MainMod.MatrixPos4KwadrantMember(GameState.Target_Move)
                        ' Only a field owned by the other colour triggers "Illegal move".
                        If Not (GameState.MatrixPos(pos).Kleur = "Geen" Or GameState.MatrixPos(pos).Kleur = GameState.CurrentPlayer) Then
                            MsgBox("Illegal move", vbExclamation, "Xplosion says")
                        End If
                    End If
                ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                    Dim vak As PictureBox = sender
                    ' The information lookup uses g6's Tag directly and leaves Target_Move as it
                    ' was.
                    Dim pos As Long = MainMod.MatrixPos4KwadrantMember(vak.Tag)
                    Dim Kleur As String = ""
                    Select Case GameState.MatrixPos(pos).Kleur
                        Case "Wit"
                            Kleur = "White"
                        Case "Zwart"
                            Kleur = "Black"
                        Case "Geen"
                            Kleur = "None"
                    End Select
                    Dim msg As String = "Field : " & GameState.MatrixPos(pos).Veld & vbLf &
                        "Owner : " & Kleur & vbLf &
                        "Current Value : " & GameState.MatrixPos(pos).Waarde & vbLf &
                        "Maximum Value : " & GameState.MatrixPos(pos).Max
                    MsgBox(msg, vbInformation, "Field Properties:")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover on g6 calls SetDropToegestaanJN only while the frame is hidden.
    ''' </summary>
    Private Sub vG6_MouseHover(sender As Object, e As EventArgs) Handles PictureG6.MouseHover
        If Not focuskader.Visible Then

            Dim vak As PictureBox = sender
            SetDropToegestaanJN(vak)
        End If
    End Sub

#End Region

#Region "Vak g7"

    ''' <summary>
    ''' Entering g7 calls SetDropToegestaanJN unconditionally.
    ''' </summary>
    Private Sub vG7_MouseEnter(sender As Object, e As EventArgs) Handles PictureG7.MouseEnter
        Dim vak As PictureBox = sender
        SetDropToegestaanJN(vak)
    End Sub

    ''' <summary>
    ''' Leaving g7 hides the focus frame through HideFocusFrame.
    ''' </summary>
    Private Sub vG7_Mouseleave(sender As Object, e As EventArgs) Handles PictureG7.MouseLeave
        HideFocusFrame()
    End Sub

#End Region


#End Region

#End Region

End Class
