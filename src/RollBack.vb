''' <summary>
''' Lets the player pick a saved restore point from the list view and rewind the game to it. Arrow
''' keys and single mouse clicks copy the chosen point's ID into txt_selection. The undo button does
''' the restore: it finds the entry in the shared RestorePoints collection, copies the matching
''' MatrixPosSaved row into MatrixPos, and restores move labels and counters on the main Xplosion
''' form. It then re-enables play if needed and increments SaveGameInstance.
''' </summary>
Public Class RollBack


    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This handles KeyUp, so the arrow key has already moved the selection and item 0 is the newly
    ''' selected row.
    ''' </summary>
    Private Sub lv_KeyUp(sender As Object, e As KeyEventArgs) Handles lv.KeyUp
        Select Case e.KeyCode
            Case Keys.Up, Keys.Down
                If lv.SelectedItems.Count > 0 Then
                    Dim lw As ListViewItem = lv.SelectedItems.Item(0)
                    txt_selection.Text = "Restorepoint " & lw.Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The text is updated only when exactly one row is selected, so a click that leaves zero or
    ''' several rows selected keeps the previous text.
    ''' </summary>
    Private Sub lv_MouseClick(sender As Object, e As MouseEventArgs) Handles lv.MouseClick
        Dim lw As ListViewItem
        Dim aantal As Integer

        aantal = lv.SelectedItems.Count()

        Select Case aantal

            Case 1
                lw = lv.SelectedItems.Item(0)
                txt_selection.Text = "Restorepoint " & lw.Text
        End Select

    End Sub

    Private Sub btn_undo_Click(sender As Object, e As EventArgs) Handles btn_undo.Click
        Dim lw As ListViewItem
        Dim iBackupIx As Integer
        Dim response As Integer
        Dim strmsgboxwarning As String
        Try
            iBackupIx = -1
            ' With nothing selected, Item(0) throws and control jumps to the Catch. A non-numeric
            ' instance column makes CLng throw in the same way.
            lw = lv.SelectedItems.Item(0)

            '--- check if the RestorePoint is of the current running instance of Xplosion ---

            If CLng(lw.SubItems(1).Text) <> SaveGameInstance Then
                ' This is reached when the point was saved under another SaveGameInstance value,
                ' which happens after any earlier restore. Cancel leaves the board untouched.
                strmsgboxwarning = "This restorepoint (" & lw.SubItems(1).Text & ") belongs to a previous incarnation " & vbLf & _
                                   "of the Game and is not your current Game." & vbLf & vbLf & _
                                   "Restore anyway?"
                response = MsgBox(strmsgboxwarning, MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Restore says:")
                If response = MsgBoxResult.Cancel Then Exit Sub
            End If

            ' Points are matched by comparing ID with the list row's text, and the first match is
            ' used because of the Exit For after the restore.
            For Each w In RestorePoints
                '--- search for the right restorepoint matching the ID ---
                If w.ID = lw.Text Then

                    ResetBoard()


                    'Update MatrixPos with the correct MatrixPosSaved values for corresponding WeHaveLiftOff point in RestorePoints Array
                    For jdx = MatrixPosSaved.GetLowerBound(0) To MatrixPosSaved.GetUpperBound(0)
                        ' Column 0 of each MatrixPosSaved row carries the RIX_ID of the snapshot,
                        ' so this finds the row holding the 64 saved squares.
                        If MatrixPosSaved(jdx, 0).RIX_ID = w.ID Then
                            iBackupIx = jdx
                            Exit For
                        End If
                    Next

                    ' Bailing out here comes after ResetBoard but before any square is copied
                    ' back, and SaveGameInstance is left unchanged.
                    If iBackupIx = -1 Then
                        MsgBox("Unexpected Error. Could not find " & lw.Text & " in the saved positions. Bailing out..", MsgBoxStyle.Critical, "Error detected:")
                        Exit Sub
                    End If

                    ' Kleur and Waarde are copied for all 64 squares, indices 0 to 63. RestoreVeld
                    ' runs only where Waarde is non-zero, so zero squares are not redrawn.
                    For kdx = 0 To 63
                        MatrixPos(kdx).Kleur = MatrixPosSaved(iBackupIx, kdx).Kleur
                        MatrixPos(kdx).Waarde = MatrixPosSaved(iBackupIx, kdx).Waarde
                        If MatrixPosSaved(iBackupIx, kdx).Waarde <> 0 Then RestoreVeld(kdx, MatrixPos(kdx).Veld)
                    Next kdx

                    If w.MoveMadeBy = "White" Then

                        If w.LastTarget = "<none>" Then
                            Xplosion.txt_white.Text = ""
                            Xplosion.txt_white_count.Text = ""
                            AantalWhiteMoves = 0
                        Else
                            Xplosion.txt_white.Text = w.LastTarget
                            Xplosion.txt_white_count.Text = w.LastMoveNummer
                            AantalWhiteMoves = w.LastMoveNummer
                        End If

                        If w.OpponentLastTarget = "<none>" Then
                            Xplosion.txt_black.Text = ""
                            Xplosion.txt_black_count.Text = ""
                            AantalBlackMoves = 0
                        Else
                            Xplosion.txt_black.Text = w.OpponentLastTarget
                            Xplosion.txt_black_count.Text = w.OpponentLastMoveNummer
                            AantalBlackMoves = w.OpponentLastMoveNummer
                        End If



                        ' Both branches call SwapPlayers only when CurrentPlayer names the side
                        ' that did not make the saved move.
                        If CurrentPlayer = "Zwart" Then SwapPlayers()
                    Else
                        If w.LastTarget = "<none>" Then
                            Xplosion.txt_black.Text = ""
                            Xplosion.txt_black_count.Text = ""
                            AantalBlackMoves = 0
                        Else
                            Xplosion.txt_black.Text = w.LastTarget
                            Xplosion.txt_black_count.Text = w.LastMoveNummer
                            AantalBlackMoves = w.LastMoveNummer
                        End If

                        If w.OpponentLastTarget = "<none>" Then
                            Xplosion.txt_white.Text = ""
                            Xplosion.txt_white_count.Text = ""
                            AantalWhiteMoves = 0
                        Else
                            Xplosion.txt_white.Text = w.OpponentLastTarget
                            Xplosion.txt_white_count.Text = w.OpponentLastMoveNummer
                            AantalWhiteMoves = w.OpponentLastMoveNummer
                        End If

                        If CurrentPlayer = "Wit" Then SwapPlayers()
                    End If
                    Exit For

                End If
            Next

            ' If the play controls are disabled, they are switched back on and GameInProgress is
            ' set so play can continue from the restored position.
            If Xplosion.play_group.Enabled = False Then
                Xplosion.play_group.Enabled = True
                Xplosion.btn_make_move.Enabled = True
                Xplosion.cmbselectveld.Enabled = True

                GameInProgress = True
            End If

            ' Restore points saved before this increment will now raise the previous-incarnation
            ' warning when chosen.
            SaveGameInstance = SaveGameInstance + 1  'With a restore a new incarnation of the game is created
            MsgBox("Game has been restored to SavePoint " & lw.Text, MsgBoxStyle.Information, "Restore succesvol")
            Me.Close()
        Catch ex As Exception
            ' Any failure ends here, possibly after some squares or counters have already been
            ' overwritten.
            MsgBox("Unexpected error in Rollback Undo Click Event (Game positions may be corruped): " & vbLf & ex.Message, MsgBoxStyle.Information, "Oops!")
        End Try
    End Sub
End Class
