' Handles mouse input on the board squares C7 through D7, each a PictureBox whose Tag carries the
' square's key into GameState. Enter and hover events pass the square to SetDropToegestaanJN, and
' a hover does so only while Focuskader is hidden. Leave events call HideFocusFrame. A left press,
' when GameState.ZetMetMuisToegestaan is set, copies the Tag into GameState.Target_Move and fires
' btn_make_move, so a mouse move follows the button's path; otherwise it only warns when the
' square belongs to the other colour. A right press shows the square's stored field, owner, value
' and maximum.
Partial Public Class Xplosion
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Decides what a press on C7 means: play the square, warn about it, or show its properties,
	''' depending on the button and on GameState flags.
	''' </summary>
	Private Sub vC7_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC7.MouseDown
		' Presses are ignored while a move is in progress, and while Black is to move against any
		' opponent other than "Human". With Opponent "Human", either colour may click.
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			' ZetMetMuisToegestaan works as a one-shot permission. It is cleared after the move,
			' so later presses fall through to the ownership check below until the flag is set
			' again.
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				' Target_Move is written before PerformClick so the target is already in GameState
				' when the button's Click handlers run, which happens before PerformClick returns.
				GameState.Target_Move = CType(zet.Tag, String)
				btn_make_move.PerformClick()
				' The frame is hidden and the permission cleared only after the button's handlers
				' have finished, so those handlers still see ZetMetMuisToegestaan as True.
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				' An empty square ("Geen") or one of the current player's colour returns silently,
				' and only a square held by the other colour reaches the warning. Example: with
				' CurrentPlayer "Wit", a "Zwart" square warns, while a "Wit" or "Geen" square
				' returns quietly.
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			' A right press reads the square without touching Target_Move or any flag. val starts
			' empty, so a Kleur other than the three listed shows a blank owner.
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			' Waarde and Max are turned into text with CStr, and the lines are joined with vbLf,
			' which MsgBox shows as separate lines.
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub

	''' <summary>
	''' With Focuskader visible, a hover changes nothing. Otherwise SetDropToegestaanJN is called
	''' again for the square under the pointer.
	''' </summary>
	Private Sub vC7_MouseHover(sender As Object, e As EventArgs) Handles pictureC7.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	''' <summary>
	''' Each entry into a square hands that PictureBox to SetDropToegestaanJN, the same call the
	''' hover handlers make, so the result is recomputed on every entry.
	''' </summary>
	Private Sub vC8_MouseEnter(sender As Object, e As EventArgs) Handles pictureC8.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	''' <summary>
	''' HideFocusFrame is called on any leave, with no check on which square was left or where the
	''' pointer went.
	''' </summary>
	Private Sub vC8_Mouseleave(sender As Object, e As EventArgs) Handles pictureC8.MouseLeave
		HideFocusFrame()
	End Sub
	''' <summary>
	''' Same press handling as vC7_MouseDown, driven only by pictureC8's Tag. A change to the rules
	''' has to be repeated in every square's MouseDown handler.
	''' </summary>
	Private Sub vC8_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureC8.MouseDown
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				GameState.Target_Move = CType(zet.Tag, String)
				' PerformClick sends a mouse move through btn_make_move's Click handlers, so board
				' presses and the button share one move path.
				btn_make_move.PerformClick()
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			' ix comes straight from the Tag here rather than from Target_Move, so inspecting a
			' square leaves the pending target unchanged.
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub


	''' <summary>
	''' Same guard as the C7 hover: the check runs again only while Focuskader is hidden.
	''' </summary>
	Private Sub vC8_MouseHover(sender As Object, e As EventArgs) Handles pictureC8.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	''' <summary>
	''' D1 to D7 use the same enter, leave and hover wiring as C8; only the PictureBox passed on
	''' differs.
	''' </summary>
	Private Sub vD1_MouseEnter(sender As Object, e As EventArgs) Handles PictureD1.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD1_Mouseleave(sender As Object, e As EventArgs) Handles PictureD1.MouseLeave
		HideFocusFrame()
	End Sub
	Private Sub vD1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureD1.MouseDown
		' Blocked presses exit before the button is examined, so while MoveInProgress is True even
		' a right press cannot show the field properties.
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				GameState.Target_Move = CType(zet.Tag, String)
				btn_make_move.PerformClick()
				' Focuskader is hidden unconditionally once PerformClick returns, whatever the
				' button's handlers left it as.
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				' Example: with CurrentPlayer "Zwart" and D1's Kleur "Wit", the warning appears;
				' with Kleur "Zwart" or "Geen", the handler exits with no message.
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			' Kleur holds the Dutch colour names, which are translated here only for display; the
			' stored value is not changed.
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub
	Private Sub vD1_MouseHover(sender As Object, e As EventArgs) Handles PictureD1.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD2_MouseEnter(sender As Object, e As EventArgs) Handles PictureD2.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD2_Mouseleave(sender As Object, e As EventArgs) Handles PictureD2.MouseLeave
		HideFocusFrame()
	End Sub
	Private Sub vD2_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureD2.MouseDown
		' And and Or here do not short-circuit, so Opponent, CurrentPlayer and MoveInProgress are
		' all read on every press; the outcome matches AndAlso and OrElse because none of the
		' reads has side effects.
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				GameState.Target_Move = CType(zet.Tag, String)
				btn_make_move.PerformClick()
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				' A press on an opponent's square only reports. It neither clears
				' ZetMetMuisToegestaan nor fires the button.
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			' Veld is concatenated as it is, while Waarde and Max go through CStr. The four lines
			' appear in a fixed order: field, owner, current value, maximum value.
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub
	Private Sub vD2_MouseHover(sender As Object, e As EventArgs) Handles PictureD2.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD3_MouseEnter(sender As Object, e As EventArgs) Handles PictureD3.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD3_Mouseleave(sender As Object, e As EventArgs) Handles PictureD3.MouseLeave
		HideFocusFrame()
	End Sub
	Private Sub vD3_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureD3.MouseDown
		' Same entry guard as the other squares, so D3 accepts no press during a move in progress
		' or while Black is to move against a non-human opponent.
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				' The Tag is the only thing that ties this handler to D3; a PictureBox with a
				' wrong Tag would play a different square.
				GameState.Target_Move = CType(zet.Tag, String)
				btn_make_move.PerformClick()
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub
	Private Sub vD3_MouseHover(sender As Object, e As EventArgs) Handles PictureD3.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD4_MouseEnter(sender As Object, e As EventArgs) Handles PictureD4.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD4_Mouseleave(sender As Object, e As EventArgs) Handles PictureD4.MouseLeave
		HideFocusFrame()
	End Sub
	Private Sub vD4_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureD4.MouseDown
		' A middle or other button passes the guard but matches neither branch below, so it does
		' nothing.
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				GameState.Target_Move = CType(zet.Tag, String)
				' The permission is consumed here even if the button's handlers reject the move,
				' because it is cleared unconditionally after PerformClick.
				btn_make_move.PerformClick()
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub
	Private Sub vD4_MouseHover(sender As Object, e As EventArgs) Handles PictureD4.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD5_MouseEnter(sender As Object, e As EventArgs) Handles pictureD5.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD5_Mouseleave(sender As Object, e As EventArgs) Handles pictureD5.MouseLeave
		HideFocusFrame()
	End Sub
	Private Sub vD5_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureD5.MouseDown
		' D5 follows the same three-way split: play with permission, warn on an opponent square,
		' or show properties on a right press.
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				GameState.Target_Move = CType(zet.Tag, String)
				btn_make_move.PerformClick()
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				' Pressing one's own or an empty square without permission is silent, so the
				' player gets no feedback in that case.
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub
	Private Sub vD5_MouseHover(sender As Object, e As EventArgs) Handles pictureD5.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD6_MouseEnter(sender As Object, e As EventArgs) Handles pictureD6.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	Private Sub vD6_Mouseleave(sender As Object, e As EventArgs) Handles pictureD6.MouseLeave
		HideFocusFrame()
	End Sub
	Private Sub vD6_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureD6.MouseDown
		' D6 repeats the guard; a change to who may move must be mirrored here and in every other
		' MouseDown handler.
		If (GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart") Or GameState.MoveInProgress Then Exit Sub
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If GameState.ZetMetMuisToegestaan Then
				Dim zet As PictureBox
				zet = DirectCast(sender, PictureBox)
				GameState.Target_Move = CType(zet.Tag, String)
				btn_make_move.PerformClick()
				Focuskader.Visible = False
				GameState.ZetMetMuisToegestaan = False
			Else : Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : GameState.Target_Move = CType(zet.Tag, String) : Dim ix As Long : ix = MatrixPos4KwadrantMember(GameState.Target_Move)
				If (GameState.MatrixPos(ix).Kleur = "Geen") Or (GameState.MatrixPos(ix).Kleur = GameState.CurrentPlayer) Then Exit Sub
				MsgBox("Illegal move", MsgBoxStyle.Exclamation, "Xplosion says")
			End If
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Right Then
			' The lookup goes through MatrixPos4KwadrantMember for the right press too, so both
			' buttons index MatrixPos the same way for a given Tag.
			Dim zet As PictureBox : zet = DirectCast(sender, PictureBox) : Dim ix As Long : ix = MatrixPos4KwadrantMember(CType(zet.Tag, String)) : Dim val As String : val = "" : Dim MsgToShow As String
			Select Case GameState.MatrixPos(ix).Kleur
				Case "Wit" : val = "White"
				Case "Zwart" : val = "Black"
				Case "Geen" : val = "None"
			End Select
			MsgToShow = "Field : " + GameState.MatrixPos(ix).Veld + vbLf + "Owner : " + val + vbLf + "Current Value : " + CStr(GameState.MatrixPos(ix).Waarde) + vbLf + "Maximum Value : " + CStr(GameState.MatrixPos(ix).Max)
			MsgBox(MsgToShow, MsgBoxStyle.Information, "Field Properties:")
		End If
	End Sub
	''' <summary>
	''' As with the other hovers, this only re-runs SetDropToegestaanJN for D6 while Focuskader is
	''' hidden.
	''' </summary>
	Private Sub vD6_MouseHover(sender As Object, e As EventArgs) Handles pictureD6.MouseHover
		If Not (Focuskader.Visible) Then Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	''' <summary>
	''' Entering D7 runs the same drop check as every other square.
	''' </summary>
	Private Sub vD7_MouseEnter(sender As Object, e As EventArgs) Handles pictureD7.MouseEnter
		Dim Source As PictureBox : Source = DirectCast(sender, PictureBox) : SetDropToegestaanJN(Source)
	End Sub

	''' <summary>
	''' Leaving D7 calls HideFocusFrame, like every other square's leave handler.
	''' </summary>
	Private Sub vD7_Mouseleave(sender As Object, e As EventArgs) Handles pictureD7.MouseLeave
		HideFocusFrame()
	End Sub

End Class
