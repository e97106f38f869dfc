' Runs a two-colour chain-reaction game on a 64-square board held in the shared MatrixPos array.
' Each square has an owner colour ("Wit", "Zwart" or "Geen"), a stone count Waarde and a limit
' Max, and is drawn by the PictureBox whose Tag equals its Veld name. A turn starts with a human
' choice or with a computer strategy that picks a square and then presses the form's move button;
' check4xplosion then spreads stones from every square at its limit to the neighbours listed in
' Buren, and SwapPlayers hands the turn over. The tactics strategy works from analyses that are
' rebuilt on each call: sector counts in Kwadrant and the sorted Dangers and Opportunities lists.
' Restore points keep up to twenty board copies in MatrixPosSaved, each linked by ID to an entry
' in RestorePoints. Resetgame clears all of this shared state and must run before a game starts.
Imports System.Threading
Module MainMod

    ''' <summary>
    ''' Returns every shared flag, counter, restore point and board square to a fresh game with
    ''' white to move. The steps run in an order the later ones need: the text boxes and board are
    ''' cleared before the square combo is filled from MatrixPos.
    ''' </summary>
    Public Sub Resetgame()
        ' Randomize seeds the Rnd generator that DoRandom, doCheat and the tactics use; the
        ' separate Random below is used only for CheatBorder.
        Randomize()
        Dim r As New Random()
        ' The upper bound of Random.Next is exclusive, so CheatBorder is 5 to 19; doCheat plays
        ' only random moves until its call count reaches this value.
        CheatBorder = r.Next(5, 20)
        CurrentPlayer = "Wit"
        MoveInProgress = False
        AantalCheatMoves = 0
        AantalTacticsMoves = 0

        ' Emptying these makes doTacTics call ChooseTacticsBeginSectoren again on its first
        ' begin-game turn.
        BeginSpelVelden1 = ""
        BeginSpelVelden2 = ""

        LastHitAndRunAction = "Run"
        HuntCount = 0
        ' SetRestorePoint increments before use, so the first restore point gets ID 1 and no ID
        ' can equal the 0 that marks a free MatrixPosSaved row.
        RestorePointSequence = 0
        SaveGameInstance = 1
        RecycleRestorePointReached = False

        ' With RestorePoints at Nothing, SetRestorePoint starts a new one-entry array and
        ' SelecteerRestorePoint reports that there are no restore points.
        RestorePoints = Nothing
        ' Frees every saved board: a slot is free while its RIX_ID is 0.
        ReDim MatrixPosSaved(19, 63)
        RunningAnimation = False
        AantalWhiteMoves = 0
        AantalBlackMoves = 0
        GameInProgress = False
        FirstMoveHasBeenMade = False

        StageGame = "Beginspel"

        Xplosion.txt_white.Text = ""
        Xplosion.txt_black.Text = ""
        Xplosion.txt_white_count.Text = ""
        Xplosion.txt_black_count.Text = ""
        ResetBoard()
        InitMatrixPos()
        Xplosion.pctCurrKleur.Image = graphics.pctwit.Image
        Xplosion.play_group.Text = "Player White select and make your move:"
        Xplosion.play_group.Enabled = True
        Xplosion.btn_make_move.Enabled = True
        Xplosion.cmbselectveld.Enabled = True
        WhiteWaiting4Move = True
        BlackWaiting4Move = False
        BlackHasMadeaMove = False

        ' This must come after the board is rebuilt, because the combo lists squares read from
        ' MatrixPos.
        VulBeschikbaarVeldCombo()
    End Sub

    ''' <summary>
    ''' Lists the squares the current player may play, which are the empty ones and its own, in
    ''' MatrixPos order, and preselects that player's previous target. teller follows the index each
    ''' new combo item receives, so WitIx or ZwartIx ends up as that target's position in the combo.
    ''' When the target is no longer playable, the index stays 0 and the first entry is selected.
    ''' </summary>
    Public Sub VulBeschikbaarVeldCombo()
        Dim teller As Long = -1
        Dim ZwartIx As Long = 0
        Dim WitIx As Long = 0


        Xplosion.cmbselectveld.Items.Clear()
        For Each mp In MatrixPos
            If mp.Kleur = "Geen" Or mp.Kleur = CurrentPlayer Then
                Xplosion.cmbselectveld.Items.Add(mp.Veld)
                teller += 1
                ' The square named in each colour's target box is remembered whichever colour is
                ' to move; the Select below uses only the current player's index.
                If mp.Veld = Xplosion.txt_white.Text Then
                    WitIx = teller
                ElseIf mp.Veld = Xplosion.txt_black.Text Then
                    ZwartIx = teller
                End If
            End If
        Next
        Select Case CurrentPlayer
            Case "Wit"
                Xplosion.cmbselectveld.SelectedIndex = WitIx
            Case "Zwart"
                Xplosion.cmbselectveld.SelectedIndex = ZwartIx
        End Select
    End Sub
    ''' <summary>
    ''' Passes the turn after a move. A pending UserInterrupt restarts the game instead. In
    ''' Autoplay, doAutoplay switches colours and plays the next move. Against a human, only the
    ''' colours, flags and labels flip. Against a computer opponent, a finished white move lets the
    ''' chosen strategy pick black's square at once and press the move button.
    ''' </summary>
    Public Sub SwapPlayers()
        MoveInProgress = False
        If UserInterrupt Then
            UserInterrupt = False
            Resetgame()
            Exit Sub
        End If

        ' The combo is refilled only outside Autoplay, where a person picks squares from it.
        If Autoplay Then
            WhiteWaiting4Move = False
            doAutoplay()
        Else
            If Opponent = "Human" Then


                If CurrentPlayer = "Wit" Then
                    CurrentPlayer = "Zwart"
                    BlackWaiting4Move = True
                    WhiteWaiting4Move = False

                    Xplosion.pctCurrKleur.Image = graphics.pctzwart.Image
                    Xplosion.play_group.Text = "Player Black select and make your move:"
                    MoveInProgress = False
                Else
                    CurrentPlayer = "Wit"
                    BlackWaiting4Move = False
                    WhiteWaiting4Move = True
                    Xplosion.pctCurrKleur.Image = graphics.pctwit.Image
                    Xplosion.play_group.Text = "Player White select and make your move:"
                    MoveInProgress = False
                End If

            Else

                ' White has just moved, so the computer plays black within this same call.
                If CurrentPlayer = "Wit" Then
                    CurrentPlayer = "Zwart"
                    WhiteWaiting4Move = False
                    MoveInProgress = False
                    ' Each case runs its strategy first, so the square is chosen before
                    ' PerformClick raises the button's Click event synchronously.
                    Select Case Opponent
                        Case "Tactics"

                            doTacTics()
                            Xplosion.btn_make_move.PerformClick()
                            BlackWaiting4Move = False
                            WhiteWaiting4Move = True

                        Case "Random"

                            DoRandom()
                            Xplosion.btn_make_move.PerformClick()
                            BlackWaiting4Move = False
                            WhiteWaiting4Move = True
                        Case "Cheat"

                            doCheat()
                            Xplosion.btn_make_move.PerformClick()
                            BlackWaiting4Move = False
                            WhiteWaiting4Move = True

                    End Select
                Else

                    ' This branch runs when black has just moved: white gets the turn back and the
                    ' label and colour picture show it.
                    CurrentPlayer = "Wit"
                    WhiteWaiting4Move = True
                    Xplosion.pctCurrKleur.Image = graphics.pctwit.Image
                    Xplosion.play_group.Text = "Player White select and make your move:"
                    MoveInProgress = False
                End If
            End If

            ' The combo is refilled after the switch, so it lists the squares open to the player
            ' who now moves.
            VulBeschikbaarVeldCombo()

        End If

    End Sub
    ''' <summary>
    ''' Plays as black by random choice. Once AantalCheatMoves reaches CheatBorder, it may also
    ''' change the board outside the move itself. The tactic is drawn from 1 to 3, and only 1 has
    ''' steps: it removes a stone from a random white square one short of its limit, then with a
    ''' one-in-two chance adds a black stone to a random black or empty square. The square from
    ''' DoRandom stays in Target_Move.
    ''' </summary>
    Public Sub doCheat()
        Dim cTactic As Integer = Int(3 * Rnd()) + 1
        Dim AantalGevaarlijk As Long = 0
        Dim aantalGevaarlijkVeld As Long = 0
        Dim teller As Integer = 0
        Dim ZetCounter As Long = -1
        Dim ZetNum As Long = 0
        Dim AantalBeschikbaar As Long = 0

        ' DoRandom runs on every call, so a square is chosen even when no cheat follows.
        DoRandom()
        AantalCheatMoves += 1
        ' Example: with CheatBorder 7, calls 1 to 6 return after the random pick, and calls 7 and
        ' later reach the tactic choice.
        If AantalCheatMoves < CheatBorder Then
            Exit Sub
        End If

        Select Case cTactic
            Case 1 'Attacking
                AantalGevaarlijk = AantalWitGevaarlijk() 'These can be cheated easely
                If AantalGevaarlijk <> 0 Then 'Not necessary, but in future versions it might prove usefull!

                    ' k is drawn from 1 to the number of qualifying white squares, and the loop
                    ' takes the k-th one in board order. Example: 3 such squares and Rnd 0.5 give
                    ' Int(1.5)+1 = 2, the second one.
                    aantalGevaarlijkVeld = Int(AantalGevaarlijk * Rnd()) + 1 'Here we make a random choice of which dangerous field to pick
                    For Each mp In MatrixPos
                        ' ZetCounter keeps pace with mp as the index of the current square, so the
                        ' change is written through MatrixPos(ZetCounter).
                        ZetCounter += 1

                        ' The same test as AantalWitGevaarlijk, so k cannot exceed the number of
                        ' squares this condition matches.
                        If mp.Kleur = "Wit" And (mp.Max - mp.Waarde) = 1 Then 'danger should not be updated yet to prevent possible sub-domino effects
                            teller += 1
                            If teller = aantalGevaarlijkVeld Then
                                MatrixPos(ZetCounter).Waarde -= 1
                                ' A corner left with no stone is empty again, as VerminderWit draws it.
                                If MatrixPos(ZetCounter).Waarde = 0 Then MatrixPos(ZetCounter).Kleur = "Geen"
                                ' Redraws the reduced square with the image for its new count.
                                VerminderWit(ZetCounter)
                                Exit For
                            End If
                        End If
                    Next
                End If

                'Tactics2: Insert a defensive move, so we don't risk being cought cheetin

                ZetNum = Int(10 * Rnd()) + 1
                ' ZetNum is 1 to 10, and InStr finds it in "1,3,5,7,9" only for the odd values
                ' ("10" does not occur in that text), so five of the ten draws add a stone.
                If InStr("1,3,5,7,9", ZetNum.ToString) <> 0 Then

                    teller = 0
                    ZetCounter = -1
                    ' The candidates are every black or empty square; k is drawn and counted in
                    ' board order as in the attack above.
                    AantalBeschikbaar = AantalGeen() + AantalZwart()
                    aantalGevaarlijkVeld = Int(AantalBeschikbaar * Rnd()) + 1
                    For Each mp In MatrixPos
                        ZetCounter += 1
                        If mp.Kleur = "Zwart" Or mp.Kleur = "Geen" Then
                            teller += 1
                            If teller = aantalGevaarlijkVeld Then
                                MatrixPos(ZetCounter).Waarde += 1
                                ' An empty square becomes black with the stone, as UpdateTweedeZet
                                ' draws it.
                                MatrixPos(ZetCounter).Kleur = "Zwart"
                                ' Shows the new count, or a flame and a status pause when the
                                ' count reaches Max; the square is not exploded here.
                                UpdateTweedeZet(ZetCounter)
                                Exit For
                            End If
                        End If
                    Next


                End If
            Case 2
            Case 3
        End Select

    End Sub
    ''' <summary>
    ''' Chooses a square by staged rules. It first refreshes the dangers, opportunities and sector
    ''' counts, then sets StageGame from AantalBlackMoves and tries that stage's steps in order. The
    ''' first step that returns True ends the call. A begin stage with no choice jumps back through
    ''' KiesSpelFase as a middle stage, and a middle or end stage with no choice falls through to a
    ''' random black square.
    ''' </summary>
    Public Sub doTacTics()
        'Steps : + Defensive: prevent yourself for being cough!
        '        + Offensive: Hit and Run, then Hunt for most useful hits (and possible more hits), END

        'Opportunity type attacks are correctly handled through doCheat
        'Getting ready for a possible adversary opportunity attack through doCheat, when cought!

        Dim AantalZwartGevaar As Long = 0
        Dim AantalZwartKans As Long = 0
        Dim iZet As Long = 0
        Dim ZetNum As Long = 0

        AantalTacticsMoves += 1
        If CurrentPlayer = "Zwart" Then
            ' Only black's choice is delayed by ResponseTime; when Autoplay uses this strategy for
            ' white, no pause is taken here.
            Thread.Sleep(ResponseTime)
        End If
        UpdateDangers()

        ' Both lists are Nothing when no square qualifies, and the counts passed to the steps then
        ' stay 0.
        If Dangers IsNot Nothing Then
            AantalZwartGevaar = Dangers.Count
        End If

        UpdateOpportunities()

        If Opportunities IsNot Nothing Then
            AantalZwartKans = Opportunities.Count
        End If


        ' The sector counts must be current before ChooseTacticsBeginSectoren and the stage steps
        ' read Kwadrant.
        UpdateKwadrant()
        ' Example: 12 black moves give BeginSpel, 13 give MiddenSpel and 24 give EindSpel.
        Select Case AantalBlackMoves
            Case Is <= 12
                StageGame = "BeginSpel"
            Case 13 To 23
                StageGame = "MiddenSpel"
            Case Else
                StageGame = "EindSpel"
        End Select

KiesSpelFase:
        Select Case StageGame
            Case "BeginSpel"

                'Step 1: KEEP AT LEAST 1 HOME BASE SECTOR IF POSSIBLE
                If BeginStep1() Then
                    Exit Sub
                End If

                'Step 2: GO HUNTING IN THE OPPONENT CLUSTER 

                If BeginStep2(AantalZwartKans) Then
                    Exit Sub
                End If


                ' The two begin sectors are chosen once and kept over the following begin-game
                ' turns until something clears BeginSpelVelden1.
                If BeginSpelVelden1 = "" Then
                    ChooseTacticsBeginSectoren()
                End If

                'Step 3: COLONIZE 4 BASE SECTORS OF CHOICE SO OPPONENT MUST COMPETE

                If BeginStep3() Then
                    Exit Sub
                End If
                ' Changing StageGame and jumping back to KiesSpelFase lets the middle-game steps
                ' decide this same turn.
                StageGame = "MiddenSpel"
                If TestRun Then
                    MsgBox("BeginSpel heeft geen keuze kunnen maken, overstappen naar Middenspel...")
                End If
                GoTo KiesSpelFase

            Case "MiddenSpel"
                If middenStep1(AantalZwartGevaar) Then 'kijk of er een crash kan worden voorkomen, dan doen we dat eerst!
                    Exit Sub
                End If

                If middenstep2(AantalZwartKans) Then
                    Exit Sub
                End If

                If MiddenStep3() Then
                    Exit Sub
                End If

            Case "EindSpel"
                If EindStep1() Then
                    Exit Sub
                End If
        End Select

        ' Fallback choice: the k-th black square in board order, with k drawn from 1 to
        ' AantalZwart. With no black square, the loop finds nothing, Target_Move keeps its old
        ' value and the message box is shown.
        iZet = 0
        ZetNum = 0
        ZetNum = Int(AantalZwart * Rnd()) + 1
        For iVeld As Integer = 0 To 63
            If MatrixPos(iVeld).Kleur = "Zwart" Then
                iZet = iZet + 1
                If iZet = ZetNum Then
                    Target_Move = MatrixPos(iVeld).Veld
                    If TestRun Then MsgBox("Escape hatch Move " & Target_Move)
                    Exit Sub
                End If
            End If
        Next
        MsgBox("Fout in doTacTics sub: Geen keuze kunnen maken, roep Ben Seldatix, er zit een gat in de logica!")
    End Sub

    ''' <summary>
    ''' Chooses two sectors and stores their comma-separated field lists in BeginSpelVelden1 and
    ''' BeginSpelVelden2. Each draw uses Int(SectorArray.Length * Rnd()), which is always an index
    ''' from 0 to Length-1, so every collected entry has the same chance. Listing an index twice, as
    ''' the fallback can, doubles its chance.
    ''' </summary>
    Public Sub ChooseTacticsBeginSectoren()
        Try
            Dim aantalEvents As Long = -1, SectorArray() As Long
            Dim iSector1 As Long, iSector2 As Long
            Dim Old1 As String = "", Old2 As String = "", Trials As Long = 0

            For Each k In Kwadrant
                ' Counts come from UpdateKwadrant, so it has to run before this method. Only
                ' sectors with no white stones are collected at first, each by its index in
                ' Kwadrant, which the sorts in MrTacticsSteps reorder.
                If k.AantalWit = 0 Then
                    aantalEvents += 1
                    ReDim Preserve SectorArray(0 To aantalEvents)

                    SectorArray(aantalEvents) = Array.IndexOf(Kwadrant, k)
                End If
            Next
            ' With two or fewer white-free sectors (aantalEvents is the last index), every sector
            ' is appended as well. This gives the random draw at least twelve candidates.
            If aantalEvents <= 1 Then
                For Each k In Kwadrant
                    aantalEvents += 1
                    ReDim Preserve SectorArray(0 To aantalEvents)
                    SectorArray(aantalEvents) = Array.IndexOf(Kwadrant, k)
                Next

            End If

            ' The first branch makes a fresh choice; the Else branch replaces a pair that is
            ' already set.
            If BeginSpelVelden1 = "" Then
                ' Draws one of the collected sectors, each entry with the same chance, and takes its
                ' index into Kwadrant.
                iSector1 = SectorArray(Int(SectorArray.Length * Rnd()))
                BeginSpelVelden1 = Kwadrant(iSector1).Velden
                Trials = 0
                ' The second sector is redrawn until its index differs from the first. After 13
                ' draws the loop gives up, so with few distinct candidates both may name the same
                ' sector.
                Do
                    Trials += 1
                    iSector2 = SectorArray(Int(SectorArray.Length * Rnd()))
                    If Trials > 12 Then
                        Exit Do
                    End If

                Loop While iSector1 = iSector2
                BeginSpelVelden2 = Kwadrant(iSector2).Velden
            Else
                Old1 = BeginSpelVelden1
                Old2 = BeginSpelVelden2

                ' aantalEvents is the last index, so this needs more than five entries. Each new
                ' sector is then redrawn, for at most 13 draws, until its field list differs from
                ' both old lists; the two new ones are not compared with each other.
                If aantalEvents > 4 Then
                    Trials = 0
                    Do
                        Trials += 1

                        iSector1 = SectorArray(Int(SectorArray.Length * Rnd()))
                        BeginSpelVelden1 = Kwadrant(iSector1).Velden
                        If Trials > 12 Then
                            Exit Do
                        End If

                    Loop While BeginSpelVelden1 = Old1 Or BeginSpelVelden1 = Old2
                    Trials = 0
                    Do
                        Trials += 1

                        iSector2 = SectorArray(Int(SectorArray.Length * Rnd()))
                        BeginSpelVelden2 = Kwadrant(iSector2).Velden
                        If Trials > 12 Then
                            Exit Do
                        End If
                    Loop While BeginSpelVelden2 = Old1 Or BeginSpelVelden2 = Old2

                Else
                    ' With five or fewer entries, the old pair is not avoided; only the two new
                    ' indexes are kept apart, as in a fresh choice.
                    iSector1 = SectorArray(Int(SectorArray.Length * Rnd()))
                    BeginSpelVelden1 = Kwadrant(iSector1).Velden
                    Trials = 0
                    Do
                        Trials += 1

                        iSector2 = SectorArray(Int(SectorArray.Length * Rnd()))
                        If Trials > 12 Then
                            Exit Do
                        End If
                    Loop While iSector1 = iSector2
                    BeginSpelVelden2 = Kwadrant(iSector2).Velden
                End If
            End If
        Catch ex As Exception
            ' Any exception is reported in a message box, and fields assigned before the error
            ' keep their new values.
            MsgBox("[Onverwachte fout in ChooseTacticsBeginSectoren:]" & vbLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Puts a random playable square for the current player, either its own or an empty one, into
    ''' Target_Move, with equal chance for each. Example: with 10 playable squares and Rnd 0.35,
    ''' Int(3.5)+1 = 4 selects the fourth playable square in MatrixPos order. With no playable
    ''' square, nothing matches and Target_Move keeps its previous value.
    ''' </summary>
    Public Sub DoRandom()
        Dim tally As Long
        Dim randomPick As Long
        If CurrentPlayer = "Zwart" Then
            tally = AantalZwart + AantalGeen()
        Else
            tally = AantalWit() + AantalGeen()
        End If

        ' The pause applies only once the first move of the game has been made.
        If FirstMoveHasBeenMade Then
            Thread.Sleep(ResponseTime)
        End If
        ' Randomize without an argument reseeds Rnd from the system timer on each call.
        Randomize()

        randomPick = Int(tally * Rnd()) + 1

        Dim teller As Integer = 0
        For Each mp In MatrixPos
            ' This test counts exactly the squares included in tally, so randomPick always falls
            ' inside the scan when tally is above 0.
            If mp.Kleur = CurrentPlayer Or mp.Kleur = "Geen" Then
                teller = teller + 1
                If teller = randomPick Then
                    Target_Move = mp.Veld
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Plays one automatic turn. It switches CurrentPlayer itself, because SwapPlayers leaves that
    ''' to this method in Autoplay, and then uses the strategy named by Opponent for whichever
    ''' colour is now to move, so both colours play the same strategy. A pending UserInterrupt ends
    ''' the game without a move.
    ''' </summary>
    Public Sub doAutoplay()
        If UserInterrupt Then GameInProgress = False : Exit Sub
        If CurrentPlayer = "Wit" Then
            CurrentPlayer = "Zwart"
        Else
            CurrentPlayer = "Wit"
        End If

        Select Case Opponent
            Case "Tactics"

                doTacTics()
                Xplosion.btn_make_move.PerformClick()

            Case "Random"

                DoRandom()
                Xplosion.btn_make_move.PerformClick()

            Case "Cheat"

                doCheat()
                Xplosion.btn_make_move.PerformClick()

        End Select


    End Sub

    ''' <summary>
    ''' Redraws a white square after a stone has been taken from it. The image follows the square's
    ''' background and remaining Waarde; a count of 0 shows the bare background, and counts above 3
    ''' leave the picture unchanged. Only the first PictureBox whose Tag equals the square's name is
    ''' updated.
    ''' </summary>
    Public Sub VerminderWit(ByVal RandomMatrixPos As Long)
        For Each rij In Xplosion.Controls.OfType(Of PictureBox)()

            If rij.Tag = MatrixPos(RandomMatrixPos).Veld Then
                Select Case MatrixPos(RandomMatrixPos).Achtergrond
                    Case "vlakwit"
                        Select Case MatrixPos(RandomMatrixPos).Waarde
                            Case 0
                                rij.Image = graphics.vlakwit.Image
                            Case 1
                                rij.Image = graphics.wit_op_wit_1.Image
                            Case 2
                                rij.Image = graphics.wit_op_wit_2.Image
                            Case 3
                                rij.Image = graphics.wit_op_wit_3.Image
                        End Select
                    Case "vlakzwart"
                        Select Case MatrixPos(RandomMatrixPos).Waarde
                            Case 0
                                rij.Image = graphics.vlakzwart.Image
                            Case 1
                                rij.Image = graphics.wit_op_zwart_1.Image
                            Case 2
                                rij.Image = graphics.wit_op_zwart_2.Image
                            Case 3
                                rij.Image = graphics.wit_op_zwart_3.Image
                        End Select

                End Select
                Exit For

            End If
        Next
    End Sub
    ''' <summary>
    ''' Shows fire on the square's background. Unlike the other redraw methods, it does not stop at
    ''' the first matching PictureBox.
    ''' </summary>
    Public Sub UpdateNaarUitgebrand(ByVal iMatrix As Long)
        For Each rij In Xplosion.Controls.OfType(Of PictureBox)()

            If rij.Tag = MatrixPos(iMatrix).Veld Then
                Select Case MatrixPos(iMatrix).Achtergrond
                    Case "vlakwit"
                        rij.Image = graphics.fire_on_white.Image
                    Case "vlakzwart"
                        rij.Image = graphics.fire_on_black.Image
                End Select

            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws a square as black-owned after a stone was added, whatever CurrentPlayer is. At or
    ''' above Max it shows a black flame and a status message, which pauses for SleepTime through
    ''' brief_msg. Counts 0 and 1 share the one-stone image.
    ''' </summary>
    Public Sub UpdateTweedeZet(ByVal RandomMatrixPos As Long)
        For Each rij In Xplosion.Controls.OfType(Of PictureBox)()

            If rij.Tag = MatrixPos(RandomMatrixPos).Veld Then
                Select Case MatrixPos(RandomMatrixPos).Achtergrond
                    Case "vlakwit"
                        If MatrixPos(RandomMatrixPos).Waarde >= MatrixPos(RandomMatrixPos).Max Then
                            rij.Image = graphics.vlam_zwart_op_wit.Image
                            brief_msg(MatrixPos(RandomMatrixPos).Veld & " reached Critical mass!")
                        Else
                            Select Case MatrixPos(RandomMatrixPos).Waarde
                                Case 0, 1
                                    rij.Image = graphics.zwart_op_wit_1.Image

                                Case 2
                                    rij.Image = graphics.zwart_op_wit_2.Image

                                Case 3
                                    rij.Image = graphics.zwart_op_wit_3.Image

                            End Select
                        End If


                    Case "vlakzwart"
                        If MatrixPos(RandomMatrixPos).Waarde >= MatrixPos(RandomMatrixPos).Max Then
                            rij.Image = graphics.vlam_zwart_op_zwart.Image
                            brief_msg(MatrixPos(RandomMatrixPos).Veld & " reached Critical mass!")
                        Else
                            Select Case MatrixPos(RandomMatrixPos).Waarde
                                Case 0, 1
                                    rij.Image = graphics.zwart_op_zwart_1.Image
                                Case 2
                                    rij.Image = graphics.zwart_op_zwart_2.Image
                                Case 3
                                    rij.Image = graphics.zwart_op_zwart_3.Image
                            End Select
                        End If

                End Select
                Exit For

            End If
        Next
    End Sub
    ''' <summary>
    ''' Redraws the PictureBox tagged Target from the square's own Kleur rather than from
    ''' CurrentPlayer, so a square of either colour can be drawn correctly. A square whose Kleur is
    ''' "Geen" keeps its current image. Each square at or above Max shown here adds a SleepTime
    ''' pause through brief_msg.
    ''' </summary>
    Public Sub RestoreVeld(ByVal MatrixPosIndex As Long, ByVal Target As String)
        For Each rij In Xplosion.Controls.OfType(Of PictureBox)()
            If rij.Tag = Target Then
                Select Case MatrixPos(MatrixPosIndex).Kleur
                    Case "Wit"
                        Select Case MatrixPos(MatrixPosIndex).Achtergrond
                            Case "vlakwit"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_wit_op_wit.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.wit_op_wit_1.Image
                                        Case 2
                                            rij.Image = graphics.wit_op_wit_2.Image
                                        Case 3
                                            rij.Image = graphics.wit_op_wit_3.Image
                                    End Select
                                End If
                            Case "vlakzwart"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_wit_op_zwart.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.wit_op_zwart_1.Image
                                        Case 2
                                            rij.Image = graphics.wit_op_zwart_2.Image
                                        Case 3
                                            rij.Image = graphics.wit_op_zwart_3.Image
                                    End Select
                                End If
                        End Select
                    Case "Zwart"
                        Select Case MatrixPos(MatrixPosIndex).Achtergrond
                            Case "vlakwit"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_zwart_op_wit.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.zwart_op_wit_1.Image
                                        Case 2
                                            rij.Image = graphics.zwart_op_wit_2.Image
                                        Case 3
                                            rij.Image = graphics.zwart_op_wit_3.Image
                                    End Select
                                End If
                            Case "vlakzwart"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_zwart_op_zwart.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.zwart_op_zwart_1.Image
                                        Case 2
                                            rij.Image = graphics.zwart_op_zwart_2.Image
                                        Case 3
                                            rij.Image = graphics.zwart_op_zwart_3.Image
                                    End Select
                                End If
                        End Select
                End Select
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Redraws the PictureBox tagged Target in CurrentPlayer's colour, not the square's stored
    ''' Kleur, so it matches the board only after the current player has placed or exploded stones
    ''' there. check4xplosion sets Kleur to CurrentPlayer before it calls this. Each square at or
    ''' above Max adds a SleepTime pause through brief_msg.
    ''' </summary>
    Public Sub UpdateVeld(ByVal MatrixPosIndex As Long, ByVal Target As String)
        For Each rij In Xplosion.Controls.OfType(Of PictureBox)()
            If rij.Tag = Target Then
                Select Case CurrentPlayer
                    Case "Wit"
                        Select Case MatrixPos(MatrixPosIndex).Achtergrond
                            Case "vlakwit"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_wit_op_wit.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.wit_op_wit_1.Image
                                        Case 2
                                            rij.Image = graphics.wit_op_wit_2.Image
                                        Case 3
                                            rij.Image = graphics.wit_op_wit_3.Image
                                    End Select
                                End If
                            Case "vlakzwart"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_wit_op_zwart.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.wit_op_zwart_1.Image
                                        Case 2
                                            rij.Image = graphics.wit_op_zwart_2.Image
                                        Case 3
                                            rij.Image = graphics.wit_op_zwart_3.Image
                                    End Select
                                End If
                        End Select
                    Case "Zwart"
                        Select Case MatrixPos(MatrixPosIndex).Achtergrond
                            Case "vlakwit"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_zwart_op_wit.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.zwart_op_wit_1.Image
                                        Case 2
                                            rij.Image = graphics.zwart_op_wit_2.Image
                                        Case 3
                                            rij.Image = graphics.zwart_op_wit_3.Image
                                    End Select
                                End If
                            Case "vlakzwart"
                                If MatrixPos(MatrixPosIndex).Waarde >= MatrixPos(MatrixPosIndex).Max Then
                                    rij.Image = graphics.vlam_zwart_op_zwart.Image
                                    brief_msg(MatrixPos(MatrixPosIndex).Veld & " reached Critical mass!")
                                Else
                                    Select Case MatrixPos(MatrixPosIndex).Waarde
                                        Case 0, 1
                                            rij.Image = graphics.zwart_op_zwart_1.Image
                                        Case 2
                                            rij.Image = graphics.zwart_op_zwart_2.Image
                                        Case 3
                                            rij.Image = graphics.zwart_op_zwart_3.Image
                                    End Select
                                End If
                        End Select
                End Select
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Shows fire on every square still at or above its limit; WeHaveaWinner calls this once a game
    ''' is decided.
    ''' </summary>
    Public Sub ZetRestOpUitgebrand()
        Dim counter As Long = 0

        For counter = 0 To 63
            If MatrixPos(counter).Waarde >= MatrixPos(counter).Max Then
                UpdateNaarUitgebrand(counter)
            End If

        Next
    End Sub
    ''' <summary>
    ''' AantalWinner counts white squares and AantalVerliezer counts black ones. The result is True
    ''' as soon as either colour owns no square, which also holds before that colour's first stone
    ''' is on the board. Winnaar gets the colour still present and is left unchanged when both
    ''' counts are 0. On a win, the move button and combo are disabled and the remaining critical
    ''' squares are shown burning.
    ''' </summary>
    Public Function WeHaveaWinner(ByRef Winnaar As String) As Boolean
        Dim AantalWinner As Long = AantalWit()
        Dim AantalVerliezer As Long = AantalZwart()

        WeHaveaWinner = False

        If AantalWinner = 0 Or AantalVerliezer = 0 Then
            WeHaveaWinner = True

            If AantalWinner >= 1 Then
                Winnaar = "Wit"
            ElseIf AantalVerliezer >= 1 Then
                Winnaar = "Zwart"
            End If

            Xplosion.btn_make_move.Enabled = False
            Xplosion.cmbselectveld.Enabled = False

            ZetRestOpUitgebrand()
        End If
    End Function
    ''' <summary>
    ''' Counts black-owned squares over indexes 0 to 63; AantalGeen and AantalWit below count the
    ''' other two Kleur values the same way.
    ''' </summary>
    Public Function AantalZwart() As Long
        Dim LocalAantalZwart As Long = 0
        For i = 0 To 63
            If MatrixPos(i).Kleur = "Zwart" Then
                LocalAantalZwart += 1
            End If
        Next
        Return LocalAantalZwart
    End Function
    Public Function AantalGeen() As Long
        Dim LocalAantalGeen As Long = 0
        For i = 0 To 63
            If MatrixPos(i).Kleur = "Geen" Then
                LocalAantalGeen += 1
            End If
        Next
        Return LocalAantalGeen
    End Function
    Public Function AantalWit() As Long
        Dim LocalAantalWit As Long = 0
        For i = 0 To 63
            If MatrixPos(i).Kleur = "Wit" Then
                LocalAantalWit += 1
            End If
        Next
        Return LocalAantalWit

    End Function
    ''' <summary>
    ''' Counts white squares exactly one stone below Max, the squares that the next stone makes
    ''' explode; squares already at or above Max are not counted.
    ''' </summary>
    Public Function AantalWitGevaarlijk() As Long
        Dim LocalAantalWitGevaarlijk As Long = 0
        Dim ExplodeIn As Integer = 0
        For i = 0 To 63
            ExplodeIn = MatrixPos(i).Max - MatrixPos(i).Waarde
            If MatrixPos(i).Kleur = "Wit" And ExplodeIn = 1 Then
                LocalAantalWitGevaarlijk += 1
            End If

        Next

        Return LocalAantalWitGevaarlijk

    End Function
    ''' <summary>
    ''' Makes one explosion pass over the board and returns whether any square exploded. Each square
    ''' at or above Max shows a cloud, adds one stone to every neighbour in Buren, hands those
    ''' neighbours to CurrentPlayer, and is then emptied. The pass runs by index, so a neighbour
    ''' after the exploding square that reaches Max explodes later in the same pass, while one
    ''' before it has to wait for the next call. A True result therefore means new critical squares
    ''' may remain, and a caller can repeat until False.
    ''' </summary>
    Public Function check4xplosion() As Boolean
        Dim lxpled As Boolean = False
        Dim ExplodeTo As String()
        Dim ExplodeInto As Long
        Dim MultiExplosion As String

        ' An interrupt clears the board through ResetBoard and reports no explosion.
        If UserInterrupt Then
            check4xplosion = False
            ResetBoard()
            Exit Function
        End If
        For iVeld As Integer = 0 To 63
            If UserInterrupt Then
                Return False
            End If

            If MatrixPos(iVeld).Waarde >= MatrixPos(iVeld).Max Then 'XplosionInitiate

                For Each rij In Xplosion.Controls.OfType(Of PictureBox)()
                    If rij.Tag = MatrixPos(iVeld).Veld Then
                        If MatrixPos(iVeld).Achtergrond = "vlakwit" Then
                            rij.Image = graphics.cloud_on_white.Image
                        Else
                            rij.Image = graphics.cloud_on_black.Image
                        End If
                        Exit For 'Very few matches expected,

                    End If
                Next
                ' brief_msg pauses for SleepTime, so the cloud stays visible before the neighbours
                ' change.
                brief_msg(MatrixPos(iVeld).Veld & " exploding!")

                lxpled = True
                'Note: The surounding neighbours are kept in comma delimited
                MultiExplosion = Buren.item(MatrixPos(iVeld).Veld)
                ExplodeTo = MultiExplosion.Split(",")
                For Each ExploEl In ExplodeTo
                    ' Buren lists 1-based square numbers as text; the subtraction converts them
                    ' implicitly, so "12" becomes index 11.
                    ExplodeInto = ExploEl - 1
                    If UserInterrupt Then
                        Return False
                    End If

                    MatrixPos(ExplodeInto).Waarde += 1
                    ' Every neighbour goes to the exploding player, whatever colour it had before,
                    ' and its count grows by one.
                    MatrixPos(ExplodeInto).Kleur = CurrentPlayer
                    UpdateVeld(ExplodeInto, MatrixPos(ExplodeInto).Veld)


                Next

                ' The count is set to 0, not reduced by Max, so any stones above the limit are
                ' dropped: Waarde 5 with Max 4 also ends at 0.
                MatrixPos(iVeld).Waarde = 0
                MatrixPos(iVeld).Kleur = "Geen"


                For Each rij In Xplosion.Controls.OfType(Of PictureBox)()
                    If UserInterrupt Then
                        Return False
                    End If

                    If rij.Tag = MatrixPos(iVeld).Veld Then
                        'LeeguitSlaan verhaal zetten
                        If MatrixPos(iVeld).Achtergrond = "vlakwit" Then
                            rij.Image = graphics.vlakwit.Image
                        Else
                            rij.Image = graphics.vlakzwart.Image
                        End If
                        Exit For 'Very few matches expected,

                    End If
                Next


            End If
        Next

        ' Lets the form repaint the redrawn squares before the result is returned.
        Application.DoEvents()

        Return lxpled

    End Function


    ''' <summary>
    ''' Recounts every sector in Kwadrant from its comma-separated field list: empty, white and
    ''' black squares, and for each colour the squares at Max-1 or above. The totals are written
    ''' after each field, so the values left after the sector's last field are the full counts.
    ''' Field names are resolved through MatrixPos4KwadrantMember, so an unknown name is counted as
    ''' square 0.
    ''' </summary>
    Sub UpdateKwadrant()
        Dim FieldMatrixIX As Long

        Dim KwadrantCounter As Long = -1
        Dim KwadrantVelden As String()
        Dim tellerWit As Long
        Dim tellerZwart As Long
        Dim tellerGeen As Long
        Dim aantalXplodeWit As Long
        Dim aantalXplodeZwart As Long
        For Each kw In Kwadrant
            KwadrantCounter += 1
            tellerWit = 0
            tellerZwart = 0
            tellerGeen = 0
            aantalXplodeWit = 0
            aantalXplodeZwart = 0
            KwadrantVelden = kw.Velden.Split(",")
            For Each mp In KwadrantVelden
                FieldMatrixIX = MatrixPos4KwadrantMember(mp)

                Select Case MatrixPos(FieldMatrixIX).Kleur
                    Case "Wit"
                        tellerWit += 1
                        If MatrixPos(FieldMatrixIX).Waarde >= MatrixPos(FieldMatrixIX).Max - 1 Then
                            aantalXplodeWit += 1
                        End If
                    Case "Zwart"
                        tellerZwart += 1
                        If MatrixPos(FieldMatrixIX).Waarde >= MatrixPos(FieldMatrixIX).Max - 1 Then
                            aantalXplodeZwart += 1
                        End If
                    Case "Geen"
                        tellerGeen += 1
                End Select
                Kwadrant(KwadrantCounter).AantalGeen = tellerGeen
                Kwadrant(KwadrantCounter).AantalWit = tellerWit
                Kwadrant(KwadrantCounter).AantalZwart = tellerZwart
                Kwadrant(KwadrantCounter).AantalXplWit = aantalXplodeWit
                Kwadrant(KwadrantCounter).AantalXplZwart = aantalXplodeZwart
            Next
            KwadrantVelden = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Returns True when any neighbour listed in Buren is white with exactly Max-1 stones, stopping
    ''' at the first one found; Veld is only read.
    ''' </summary>
    Public Function HeeftExplosieveWitteBuurman(ByRef Veld As String) As Boolean
        Dim LheeftExplosieveBuur As Boolean = False
        Dim BuurString As String = ""
        Dim NextBuur As String()
        Dim nb As Long = 0

        BuurString = Buren.item(Veld)
        NextBuur = BuurString.Split(",")
        For Each BuurEl In NextBuur
            nb = CLng(BuurEl) - 1
            If MatrixPos(nb).Kleur = "Wit" Then
                If MatrixPos(nb).Waarde = MatrixPos(nb).Max - 1 Then
                    LheeftExplosieveBuur = True
                    Exit For
                End If
            End If
        Next
        Return LheeftExplosieveBuur
    End Function
    ''' <summary>
    ''' Rebuilds Opportunities from every black square exactly one stone below Max that has at least
    ''' one white neighbour. The neighbours are counted by colour and by whether they are also one
    ''' below their limit. The finished list is sorted so entries with the most white neighbours
    ''' come first.
    ''' </summary>
    Public Sub UpdateOpportunities()
        Dim PassString As String = ""
        Dim PassBlackNeighbours As String()
        Dim PasNum As Long = 0


        Dim WeakXplodeBlack As Long = 0
        Dim XplodeBlack As Long = 0
        Dim WeakXplodeWhite As Long = 0
        Dim XplodeWhite As Long = 0
        Dim iOpp As Long = 0
        Dim ox As Long = 0
        Opportunities = Nothing
        For ox = 0 To 63
            WeakXplodeWhite = 0
            XplodeWhite = 0
            XplodeBlack = 0
            WeakXplodeBlack = 0
            If MatrixPos(ox).Kleur = "Zwart" And MatrixPos(ox).Waarde = MatrixPos(ox).Max - 1 Then
                'Each WhiteNeighbour remains separated as it can be used to determine which NeighbourCascade can be explode for an opportunity
                PassString = Buren.item(MatrixPos(ox).Veld)
                PassBlackNeighbours = PassString.Split(",")
                For Each blackbuur In PassBlackNeighbours
                    PasNum = blackbuur - 1
                    If MatrixPos(PasNum).Kleur = "Zwart" Then
                        If MatrixPos(PasNum).Waarde = MatrixPos(PasNum).Max - 1 Then
                            XplodeBlack += 1

                        Else
                            WeakXplodeBlack += 1
                        End If
                    ElseIf MatrixPos(PasNum).Kleur = "Wit" Then
                        If MatrixPos(PasNum).Waarde = MatrixPos(PasNum).Max - 1 Then
                            XplodeWhite += 1
                        Else
                            WeakXplodeWhite += 1
                        End If
                    End If

                Next
                PassBlackNeighbours = Nothing

                ' Squares with no white neighbour are left out, so the list holds only black
                ' critical squares that touch white ones.
                If WeakXplodeWhite + XplodeWhite >= 1 Then 'WeakXPloding neighbour can cascade into eachother
                    ReDim Preserve Opportunities(0 To iOpp)
                    ' The fields are filled as follows: AantalWit holds critical white neighbours,
                    ' AantalXplWit other white neighbours, AantalZwart other black neighbours and
                    ' AantalXplZwart critical black neighbours.
                    Opportunities(iOpp).veld = MatrixPos(ox).Veld
                    Opportunities(iOpp).AantalWit = XplodeWhite
                    Opportunities(iOpp).AantalZwart = WeakXplodeBlack
                    Opportunities(iOpp).AantalXplZwart = XplodeBlack
                    Opportunities(iOpp).AantalXplWit = WeakXplodeWhite
                    iOpp += 1

                End If

            End If
        Next
        ' Comb sort in descending order of all white neighbours. The gap shrinks by 1.3 with a
        ' floor of 1; for 5 entries it runs 3, 2, 1, and then repeats at 1 until a pass makes no
        ' swap.
        If Opportunities IsNot Nothing Then
            If Opportunities.Count > 1 Then
                Dim gap As Long = Opportunities.Length - 1
                Dim countAantalXplWitSwaps As Integer
                Dim NeighboursWhiteX As NeighboursWhite
                Do
                    gap = CLng(Int(gap / 1.3))
                    If gap < 1 Then gap = 1

                    countAantalXplWitSwaps = 0
                    Dim ix2 As Long

                    For ix = 0 To Opportunities.Length - 1 - gap
                        ix2 = ix + gap
                        If Opportunities(ix).AantalXplWit + Opportunities(ix).AantalWit < Opportunities(ix2).AantalXplWit + Opportunities(ix2).AantalWit Then
                            NeighboursWhiteX = Opportunities(ix)
                            Opportunities(ix) = Opportunities(ix2)
                            Opportunities(ix2) = NeighboursWhiteX
                            countAantalXplWitSwaps += 1 'Sorting count
                        End If
                    Next

                Loop While countAantalXplWitSwaps <> 0 Or gap <> 1

            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds Dangers from every white square exactly one stone below Max, with no further
    ''' filter, and fills the neighbour counts and fields the same way as UpdateOpportunities. It
    ''' also tracks the highest counts of critical and other black neighbours to choose the sort
    ''' key.
    ''' </summary>
    Public Sub UpdateDangers()
        Dim PassString As String = ""
        Dim PassNeighbours As String()
        Dim PasNum As Long = 0


        Dim WeakXplodeBlack As Long = 0
        Dim XplodeBlack As Long = 0
        Dim WeakXplodeWhite As Long = 0
        Dim XplodeWhite As Long = 0
        Dim iBlack As Integer = 0

        Dim MaxCriticalXplZwart As Long = 0
        Dim MaxCriticalZwart As Long = 0
        Dim iDanger As Long = 0
        Dim ix As Long = 0

        Dangers = Nothing
        For ix = 0 To 63
            WeakXplodeWhite = 0
            XplodeWhite = 0
            XplodeBlack = 0
            WeakXplodeBlack = 0
            If MatrixPos(ix).Kleur = "Wit" And MatrixPos(ix).Waarde = MatrixPos(ix).Max - 1 Then
                PassString = Buren.item(MatrixPos(ix).Veld)

                PassNeighbours = PassString.Split(",")
                For iBlack = 0 To PassNeighbours.Length - 1
                    PasNum = PassNeighbours(iBlack) - 1
                    If MatrixPos(PasNum).Kleur = "Zwart" Then
                        If MatrixPos(PasNum).Waarde = MatrixPos(PasNum).Max - 1 Then
                            XplodeBlack += 1

                        Else
                            WeakXplodeBlack += 1
                        End If
                    ElseIf MatrixPos(PasNum).Kleur = "Wit" Then
                        If MatrixPos(PasNum).Waarde = MatrixPos(PasNum).Max - 1 Then
                            XplodeWhite += 1
                        Else
                            WeakXplodeWhite += 1
                        End If
                    End If

                Next
                ReDim Preserve Dangers(0 To iDanger)
                PassNeighbours = Nothing

                Dangers(iDanger).veld = MatrixPos(ix).Veld
                Dangers(iDanger).AantalWit = XplodeWhite
                Dangers(iDanger).AantalZwart = WeakXplodeBlack
                Dangers(iDanger).AantalXplZwart = XplodeBlack
                Dangers(iDanger).AantalXplWit = WeakXplodeWhite
                MaxCriticalXplZwart = Math.Max(MaxCriticalXplZwart, XplodeBlack)
                MaxCriticalZwart = Math.Max(MaxCriticalZwart, WeakXplodeBlack)

                iDanger += 1

            End If
        Next
        ' The key is chosen once for the whole list. If any danger has a critical black neighbour,
        ' the sort is descending by AantalXplZwart; otherwise it is descending by AantalZwart, the
        ' other black neighbours.
        If Dangers IsNot Nothing Then
            If Dangers.Count > 1 Then
                Dim gap As Long = Dangers.Length - 1
                Dim countAantalXplWitSwaps As Integer
                Dim NeighboursWhiteX As NeighboursWhite
                Do
                    gap = CLng(Int(gap / 1.3))
                    If gap < 1 Then gap = 1

                    countAantalXplWitSwaps = 0
                    Dim ix2 As Long

                    For ix = 0 To Dangers.Length - 1 - gap
                        ix2 = ix + gap
                        If MaxCriticalXplZwart >= 1 Then 'First check if a more value related danger should not pop up first
                            If Dangers(ix).AantalXplZwart < Dangers(ix2).AantalXplZwart Then
                                NeighboursWhiteX = Dangers(ix)
                                Dangers(ix) = Dangers(ix2)
                                Dangers(ix2) = NeighboursWhiteX
                                countAantalXplWitSwaps += 1 'Sorting count
                            End If
                        Else
                            If Dangers(ix).AantalZwart < Dangers(ix2).AantalZwart Then
                                NeighboursWhiteX = Dangers(ix)
                                Dangers(ix) = Dangers(ix2)
                                Dangers(ix2) = NeighboursWhiteX
                                countAantalXplWitSwaps += 1 'Sorting count
                            End If
                        End If
                    Next

                Loop While countAantalXplWitSwaps <> 0 Or gap <> 1

            End If
        End If
    End Sub
    ''' <summary>
    ''' Records the move just chosen as a restore point and copies the whole board into a free
    ''' MatrixPosSaved row stamped with the same ID. No restore point is made in Autoplay.
    ''' </summary>
    Public Sub SetRestorePoint()
        Dim ID_MatrixPosIndex As Long
        Dim iBackupIx As Integer
        If Autoplay Then Exit Sub 'Vanaf nu worden geen Rollback meer bewaard als het spel in Autoplay mode wordt gespeeld
        Try
            RestorePointSequence += 1
            If Not RestorePoints Is Nothing Then
                ' RestorePoints grows by one entry per call up to 19 entries. The call that finds
                ' 19 grows it to 20 and sets the recycle flag, and after that the last index is
                ' overwritten each time. Because SorteerRestorePoints keeps the highest ID first,
                ' the last entry is the oldest. Example: with IDs 20 down to 1, the 21st call
                ' replaces ID 1.
                If RecycleRestorePointReached = True Then
                    ID_MatrixPosIndex = RestorePoints.Count - 1
                Else
                    If RestorePoints.Count < 19 Then
                        ReDim Preserve RestorePoints(0 To RestorePoints.Count)
                        ID_MatrixPosIndex = RestorePoints.Count - 1

                    Else
                        RecycleRestorePointReached = True
                        ReDim Preserve RestorePoints(0 To RestorePoints.Count)
                        ID_MatrixPosIndex = RestorePoints.Count - 1
                    End If

                End If
            Else
                ReDim RestorePoints(0 To 0)
                ID_MatrixPosIndex = 0
            End If
            RestorePoints(ID_MatrixPosIndex).ID = RestorePointSequence
            RestorePoints(ID_MatrixPosIndex).GameInstance = SaveGameInstance

            ' The fields are filled from the point of view of the player who moves: its own move
            ' count and previous target, then the other colour's.
            If CurrentPlayer = "Wit" Then
                RestorePoints(ID_MatrixPosIndex).LastMoveNummer = AantalWhiteMoves
                RestorePoints(ID_MatrixPosIndex).MoveMadeBy = "White"
                RestorePoints(ID_MatrixPosIndex).OpponentLastMoveNummer = AantalBlackMoves
                If Xplosion.txt_white.Text = "" Then
                    RestorePoints(ID_MatrixPosIndex).LastTarget = "<none>"
                Else

                    RestorePoints(ID_MatrixPosIndex).LastTarget = Xplosion.txt_white.Text
                End If
                RestorePoints(ID_MatrixPosIndex).MoveMadeTo = Target_Move
                If Xplosion.txt_black.Text = "" Then
                    RestorePoints(ID_MatrixPosIndex).OpponentLastTarget = "<none>"
                Else

                    RestorePoints(ID_MatrixPosIndex).OpponentLastTarget = Xplosion.txt_black.Text
                End If
            Else
                RestorePoints(ID_MatrixPosIndex).LastMoveNummer = AantalBlackMoves
                RestorePoints(ID_MatrixPosIndex).MoveMadeBy = "Black"
                RestorePoints(ID_MatrixPosIndex).OpponentLastMoveNummer = AantalWhiteMoves
                If Xplosion.txt_black.Text = "" Then
                    RestorePoints(ID_MatrixPosIndex).LastTarget = "<none>"
                Else

                    RestorePoints(ID_MatrixPosIndex).LastTarget = Xplosion.txt_black.Text
                End If
                RestorePoints(ID_MatrixPosIndex).MoveMadeTo = Target_Move
                If Xplosion.txt_white.Text = "" Then
                    RestorePoints(ID_MatrixPosIndex).OpponentLastTarget = "<none>"
                Else

                    RestorePoints(ID_MatrixPosIndex).OpponentLastTarget = Xplosion.txt_white.Text
                End If
            End If

            ' Sorting happens before the row search, so the ID that was just overwritten no longer
            ' has a parent and its board row can be reused.
            SorteerRestorePoints()

            'Zoek een vrije plaats in MatrixPosSaved: een RIX_ID = 0,
            'of een RIX_ID die geen parent meer heeft in RestorePoints; die wordt hergebruikt.
            iBackupIx = -1
            For iVrij As Integer = MatrixPosSaved.GetLowerBound(0) To MatrixPosSaved.GetUpperBound(0)
                If MatrixPosSaved(iVrij, 0).RIX_ID = 0 Then 'Vrije RIX_ID aangetroffen
                    iBackupIx = iVrij
                    Exit For
                End If
            Next
            ' With no zero row left, a row is reused only when its ID no longer appears in
            ' RestorePoints, which is the row of the point replaced above.
            If iBackupIx = -1 Then 'dus geen ID=0 is aangetroffen
                Dim i0 As Long
                Dim FKfound As Boolean
                For i0 = MatrixPosSaved.GetLowerBound(0) To MatrixPosSaved.GetUpperBound(0)
                    'Kijk of ID_RIX een parent heeft
                    FKfound = ID_RIXhasParent(MatrixPosSaved(i0, 0).RIX_ID)
                    If Not FKfound Then
                        iBackupIx = i0
                        Exit For

                    End If

                Next

            End If

            ' When no row can be found, the record is kept without a board copy.
            If iBackupIx = -1 Then Exit Sub

            ' All 64 squares are copied field by field, and each one carries the ID that
            ' ID_RIXhasParent matches against RestorePoints.
            For iMatrix = 0 To 63
                'Waarde aan lokale record toekennen, dan erin plaatsen
                MatrixPosSaved(iBackupIx, iMatrix).RIX_ID = RestorePointSequence
                MatrixPosSaved(iBackupIx, iMatrix).Veld = MatrixPos(iMatrix).Veld
                MatrixPosSaved(iBackupIx, iMatrix).Achtergrond = MatrixPos(iMatrix).Achtergrond
                MatrixPosSaved(iBackupIx, iMatrix).Kleur = MatrixPos(iMatrix).Kleur
                MatrixPosSaved(iBackupIx, iMatrix).Waarde = MatrixPos(iMatrix).Waarde
                MatrixPosSaved(iBackupIx, iMatrix).Max = MatrixPos(iMatrix).Max
            Next

        Catch ex As Exception
            MsgBox("Onverwachte fout in [setrestorepoint]: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Scans RestorePoints linearly for an entry with this ID; FKref is only read, and
    ''' RestorePoints is never Nothing when SetRestorePoint calls this.
    ''' </summary>
    Private Function ID_RIXhasParent(ByRef FKref As Long) As Boolean
        ID_RIXhasParent = False
        For Each I0 In RestorePoints
            If I0.ID = FKref Then
                ID_RIXhasParent = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Comb sort that swaps when the earlier ID is smaller, so it leaves the highest ID at index 0
    ''' and the oldest point at the last index. SetRestorePoint's recycling and the first row of the
    ''' rollback list depend on that order.
    ''' </summary>
    Private Sub SorteerRestorePoints()
        'After a new restorepoint has bin added, or when a new palypath calls for it to be recreated
        'Sorting is required to maintain to Array in ascending order, this is important for the detection
        'on an ID_RIX to have no parent for a possible backup to occur

        Dim gap As Long = RestorePoints.Length - 1
        Dim countAantalRestorePointsSwaps As Integer
        Dim RestorePointX As RestoreIndex
        Do
            gap = CLng(Int(gap / 1.3))
            If gap < 1 Then gap = 1

            countAantalRestorePointsSwaps = 0

            For ix = 0 To RestorePoints.Length - 1 - gap
                Dim ix2 As Long = ix + gap
                If RestorePoints(ix).ID < RestorePoints(ix2).ID Then
                    RestorePointX = RestorePoints(ix)
                    RestorePoints(ix) = RestorePoints(ix2)
                    RestorePoints(ix2) = RestorePointX
                    countAantalRestorePointsSwaps += 1 'Sorting count

                End If
            Next

        Loop While countAantalRestorePointsSwaps <> 0 Or gap <> 1

    End Sub
    ''' <summary>
    ''' Fills the RollBack list with one row per restore point in array order, newest first, then
    ''' preselects and focuses the first row and opens the dialog modally. Focus returns to the move
    ''' button once the dialog closes.
    ''' </summary>
    Public Sub SelecteerRestorePoint()
        If RestorePoints Is Nothing Then
            ' The message is informational only; whether OK or Cancel is pressed, nothing further
            ' happens.
            MsgBox("There are no restorepoints present", MsgBoxStyle.OkCancel, "Xplosion says:")
            Exit Sub
        End If
        RollBack.lv.Items.Clear()

        For Each rp In RestorePoints
            Dim LV_ITEM As New ListViewItem
            With LV_ITEM

                .Text = rp.ID
                .SubItems.Add(rp.GameInstance)
                .SubItems.Add(rp.MoveMadeTo)
                .SubItems.Add(rp.MoveMadeBy)
                .SubItems.Add(rp.LastMoveNummer)
                .SubItems.Add(rp.LastTarget)
                .SubItems.Add(rp.OpponentLastMoveNummer)
                .SubItems.Add(rp.OpponentLastTarget)
            End With
            RollBack.lv.Items.Add(LV_ITEM)

        Next
        RollBack.lv.Items(0).Selected = True
        RollBack.lv.Items(0).Focused = True
        RollBack.lv.Focus()
        RollBack.lv.FocusedItem = RollBack.lv.Items(0)
        RollBack.lv.Select()
        RollBack.txt_selection.Text = "Restorepoint " & RollBack.lv.Items(0).Text
        RollBack.btn_undo.Text = "&Undo" & Environment.NewLine & "Move"

        RollBack.ShowDialog()

        Xplosion.btn_make_move.Focus()
    End Sub
    ''' <summary>
    ''' Finds the MatrixPos index of a square name by linear search. It returns 0 when the name is
    ''' not found, which cannot be told apart from a match on square 0.
    ''' </summary>
    Public Function MatrixPos4KwadrantMember(ByVal Veldnaam As String) As Long
        MatrixPos4KwadrantMember = 0
        For i = 0 To 63
            If MatrixPos(i).Veld = Veldnaam Then
                MatrixPos4KwadrantMember = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' DoEvents repaints the status label immediately, even while long game work runs on the UI
    ''' thread.
    ''' </summary>
    Public Sub LeegStatus()
        Xplosion.lbl_status.Items("status").Text = ""
        Application.DoEvents()
    End Sub

    Public Sub MeldStatus(ByVal Bericht As String)
        Xplosion.lbl_status.Items("status").Text = Bericht
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows a message, blocks the UI thread for SleepTime and then clears it; every critical-mass
    ''' and explosion notice adds this delay to a move.
    ''' </summary>
    Public Sub brief_msg(ByVal Bericht As String)
        Xplosion.lbl_status.Items("status").Text = Bericht
        Application.DoEvents()
        Thread.Sleep(SleepTime)
        LeegStatus()
    End Sub
End Module
