' Handles mouse input on board squares H7 and H8, plus the help, about and exit menus and a
' Ctrl+F1 shortcut. A left click does one of two things. When ZetMetMuisToegestaan is set, it
' copies the square's Tag into GameState.Target_Move and triggers btn_make_move. Otherwise it only
' checks whether the square is empty or owned by the current player, and warns if not. A right
' click finds the square's entry through MatrixPos4KwadrantMember and shows its owner, value and
' maximum. Entering or hovering over a square calls SetDropToegestaanJN, leaving H8 hides the
' focus frame, and the handlers share all state through GameState.
Partial Public Class Xplosion
    Inherits System.Windows.Forms.Form

    Private Sub vH7_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureH7.MouseDown

        'Muis
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress = True Then
            Exit Sub

        End If

        Dim MsgToShow As String

        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' When the flag is on, the click commits a move. The flag is cleared afterwards, so a
            ' second click cannot commit again until it is re-armed.
            If GameState.ZetMetMuisToegestaan = True Then

                Dim Source As PictureBox = CType(sender, PictureBox)
                ' The target is stored before PerformClick, which raises the button's Click at
                ' once, so the target is already in GameState when that handler runs.
                GameState.Target_Move = Source.Tag
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim Source As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = Source.Tag

                'onderzoek of zet is toegestaan om op te zette de sound, anders fout. Word slechts 1 keer
                'in Game_turn gedaan, het later om niet meteen groep te vergroten
                Dim Pos4MatrixPos As Long
                Pos4MatrixPos = MatrixPos4KwadrantMember(GameState.Target_Move)
                ' A square is a legal target when it is unowned ("Geen") or already owned by the
                ' current player. A legal target needs nothing more here. Any other owner shows
                ' the warning and leaves.
                If GameState.MatrixPos(Pos4MatrixPos).Kleur = "Geen" Or GameState.MatrixPos(Pos4MatrixPos).Kleur = GameState.CurrentPlayer Then
                    'geen foute zet 

                Else
                    'foute zet
                    MsgBox("Illegal move", vbOKOnly Or vbExclamation, "Xplosion says")
                    Exit Sub
                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As PictureBox = CType(sender, PictureBox)
            Dim PosInMatrix As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim kleur As String = ""
            ' Translates the stored colour names to English for the dialog. Any other value leaves
            ' kleur empty, so the Owner line shows blank.
            Select Case GameState.MatrixPos(PosInMatrix).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select
            ' Four lines joined with vbLf: field name, owner, current value and maximum value.
            MsgToShow = "Field : " & GameState.MatrixPos(PosInMatrix).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(PosInMatrix).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(PosInMatrix).Max

            MsgBox(MsgToShow, vbOKOnly Or vbInformation, "Field Properties:")


        End If
    End Sub

    Private Sub vH7_MouseHover(sender As Object, e As System.EventArgs) Handles PictureH7.MouseHover

        ' Only re-evaluated while the focus frame is hidden, so a frame that is already showing
        ' stays as it is on further hovers.
        If focuskader.Visible = False Then
            Dim Source As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(Source)
        End If
    End Sub

    ''' <summary>
    ''' Entering H8 evaluates the square straight away, without waiting for a hover.
    ''' </summary>
    Private Sub vH8_MouseEnter(sender As Object, e As System.EventArgs) Handles PictureH8.MouseEnter
        Dim Source As PictureBox = CType(sender, PictureBox)
        SetDropToegestaanJN(Source)
    End Sub

    Private Sub vH8_Mouseleave(sender As Object, e As System.EventArgs) Handles PictureH8.MouseLeave
        ' Leaving H8 removes the focus frame so it does not stay on a square the pointer has left.
        HideFocusFrame()


    End Sub

    ''' <summary>
    ''' Same logic as the H7 handler, applied to square H8.
    ''' </summary>
    Private Sub vH8_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureH8.MouseDown
        'Muis
        If GameState.Opponent <> "Human" And GameState.CurrentPlayer = "Zwart" Or GameState.MoveInProgress = True Then
            Exit Sub

        End If

        Dim MsgToShow As String

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If GameState.ZetMetMuisToegestaan = True Then
                Dim Source As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = Source.Tag
                btn_make_move.PerformClick()
                focuskader.Visible = False
                GameState.ZetMetMuisToegestaan = False
            Else
                Dim Source As PictureBox = CType(sender, PictureBox)
                GameState.Target_Move = Source.Tag

                'onderzoek of zet is toegestaan om op te zette de sound, anders fout. Word slechts 1 keer
                'in Game_turn gedaan, het later om niet meteen groep te vergroten
                Dim Pos4MatrixPos As Long
                Pos4MatrixPos = MatrixPos4KwadrantMember(GameState.Target_Move)
                If GameState.MatrixPos(Pos4MatrixPos).Kleur = "Geen" Or GameState.MatrixPos(Pos4MatrixPos).Kleur = GameState.CurrentPlayer Then
                    'Ok geen foute zet 

                Else
                    'foute zet
                    MsgBox("Illegal move", vbOKOnly Or vbExclamation, "Xplosion says")
                    Exit Sub
                End If
            End If
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Dim Source As PictureBox = CType(sender, PictureBox)
            Dim PosInMatrix As Long = MatrixPos4KwadrantMember(Source.Tag)
            Dim kleur As String = ""
            Select Case GameState.MatrixPos(PosInMatrix).Kleur
                Case "Wit"
                    kleur = "White"
                Case "Zwart"
                    kleur = "Black"
                Case "Geen"
                    kleur = "None"
            End Select

            MsgToShow = "Field : " & GameState.MatrixPos(PosInMatrix).Veld & vbLf & "Owner : " & kleur & vbLf & "Current Value : " & GameState.MatrixPos(PosInMatrix).Waarde & vbLf & "Maximum Value : " & GameState.MatrixPos(PosInMatrix).Max


            MsgBox(MsgToShow, vbOKOnly Or vbInformation, "Field Properties:")


        End If
    End Sub

    Private Sub vH8_MouseHover(sender As Object, e As System.EventArgs) Handles PictureH8.MouseHover

        ' Same hover rule as H7: only re-evaluated while the focus frame is hidden.
        If focuskader.Visible = False Then
            Dim Source As PictureBox = CType(sender, PictureBox)
            SetDropToegestaanJN(Source)
        End If
    End Sub

    Private Sub ViewHelpToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ViewHelpToolStripMenuItem.Click

        ' Element 0 of the command-line arguments is the program path, so the help file is looked
        ' up as Xplosion.chm next to the executable.
        Dim exeName As String = System.Environment.GetCommandLineArgs(0)
        Dim exeParent As String = System.IO.Path.GetDirectoryName(exeName)
        Dim helpFilePath As String = exeParent & "\Xplosion.chm"
        Help.ShowHelp(Me, helpFilePath)


    End Sub

    Private Sub AboutExplosionToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AboutExplosionToolStripMenuItem.Click
        ' ShowDialog blocks this form until the about box is closed.
        frmAbout.ShowDialog()
    End Sub

    Private Sub ExitToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles ExitToolStripMenuItem1.Click

        If GameState.GameInProgress Then

            ' Only Yes abandons the game. No, Cancel and closing the box fall to Case Else, and
            ' play goes on. Settings are saved first because End stops the process right after.
            Select Case MsgBox("Do you whish to abandon the current game?", vbYesNoCancel Or vbQuestion, "Game interrupted by User")
                Case vbOK, vbYes
                    My.Settings.Save()
                    GameState.GameInProgress = False
                    Me.Close()
                    Application.Exit()
                    End

                Case Else
                    Exit Sub
            End Select

        Else
            ' With no game running, the program saves settings and quits without asking.
            My.Settings.Save()
            Me.Close()
            Application.Exit()
            End
        End If
    End Sub



    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim dummy As Integer
        Dim counter As Integer = -1
        dummy = GameState.RestorePoints(0).ID
        Dim i As Integer

        ' Walks the first dimension of MatrixPosSaved and shows column 0 of each row. It stops
        ' after showing the first row whose RIX_ID is 0; for example, with RIX_IDs 5, 3, 0, three
        ' boxes appear.
        For i = GameState.MatrixPosSaved.GetLowerBound(0) To GameState.MatrixPosSaved.GetUpperBound(0)

            MsgBox(" Outer=" & i.ToString & " 0Veld=" & GameState.MatrixPosSaved(i, 0).Veld & " RIX-ID=" & GameState.MatrixPosSaved(i, 0).RIX_ID)
            If GameState.MatrixPosSaved(i, 0).RIX_ID = 0 Then
                Exit Sub
            End If
        Next

    End Sub

    Private Sub Xplosion_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Ctrl+F1 opens the same help file as the View Help menu item, located the same way beside
        ' the executable.
        If e.Control And e.KeyCode = Keys.F1 Then


            Dim exeName As String = System.Environment.GetCommandLineArgs(0)
            Dim exeParent As String = System.IO.Path.GetDirectoryName(exeName)
            Dim helpFilePath As String = exeParent & "\Xplosion.chm"
            Help.ShowHelp(Me, helpFilePath)


        End If



    End Sub
End Class
