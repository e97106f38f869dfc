''' <summary>
''' Picks the computer's next move on the "Zwart" side for the opening, middle and end of the game.
''' Each function writes its chosen field name into the shared Target_Move and returns True only
''' when it sets one. They all read shared board state. MatrixPos holds 64 entries whose Kleur is
''' "Zwart", "Wit" or "Geen". Kwadrant groups field names into comma-separated sectors with
''' per-colour counts, and Opportunities and Dangers list candidate fields. Several steps reorder
''' the shared Kwadrant array in place before scanning it, and every random pick counts the
''' qualifying fields, draws a rank from 1 to that count, then takes the field with that rank on a
''' second pass.
''' </summary>
Module MrTacticsSteps

    ''' <summary>
    ''' Sorts Kwadrant so the sector with the most black, plain plus explosive, comes first, then
    ''' takes that sector's first "Zwart" field for which HeeftExplosieveWitteBuurman is False. Only
    ''' Kwadrant(0) is examined, so if it has no such field the result is False even when other
    ''' sectors would qualify.
    ''' </summary>
    Function MiddenStep3() As Boolean

        MiddenStep3 = False

        ' The sort must run first because the scan below relies on index 0 holding the sector with
        ' the highest black total.
        SorteerKwadrantHighestBlackOnTop()

        Dim fldsKwadrant As String() = Kwadrant(0).Velden.Split(",")

        For Each eldKwadrant As String In fldsKwadrant
            ' Exit For stops at the first match, so the earliest qualifying field in the sector's
            ' comma-separated list wins.
            If MatrixPos(MatrixPos4KwadrantMember(eldKwadrant)).Kleur = "Zwart" _
                And HeeftExplosieveWitteBuurman(eldKwadrant) = False Then

                Target_Move = eldKwadrant
                MiddenStep3 = True
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Takes the first entry of Opportunities whenever the count passed in is at least one; the
    ''' count is only read, and nothing checks it against the array itself.
    ''' </summary>
    Function MiddenStep2(ByRef AantalOpportunities As Long) As Boolean

        MiddenStep2 = False

        If AantalOpportunities >= 1 Then

            Target_Move = Opportunities(0).veld
            MiddenStep2 = True
        End If

    End Function

    ''' <summary>
    ''' Dangers(0).veld is taken as the most dangerous field. Sectors are sorted so the one with the
    ''' fewest white pieces, plain plus explosive, comes first. The first "Zwart" field in the first
    ''' sector whose Velden does not contain the dangerous field becomes Target_Move.
    ''' </summary>
    Function MiddenStep1(ByRef Aantaldangers As Long) As Boolean

        MiddenStep1 = False

        Dim flds As String()

        'Hak in, op meest gevarenpositie

        Dim MostDangerousVeld As String = ""

        If Aantaldangers >= 1 Then
            MostDangerousVeld = Dangers(0).veld


        End If
        ' With no dangers the function returns False before touching Kwadrant, so the sort below
        ' only happens when a dangerous field exists.
        If MostDangerousVeld = "" Then Exit Function

        'Bubble sort array Kwadrant


        Dim shell As Long = Kwadrant.Length - 1
        Dim swapcount As Integer
        Dim hlpSectorKwadrant As SectorKwadrant
        Dim i As Long, j As Long

        ' Comb sort: the gap starts at Length-1 and is divided by 1.3, truncated and never below
        ' 1, before each pass. The loop ends only after a pass at gap 1 makes no swap. For 4
        ' sectors the passes use gap 2, then gap 1 until sorted. With one or no sector the inner
        ' loop never runs and the first pass ends it.
        Do

            shell = Int(shell / 1.3)
            If shell < 1 Then shell = 1

            swapcount = 0

            For i = 0 To Kwadrant.Length - 1 - shell
                j = i + shell
                ' Swapping when the left total is larger sorts ascending, so the sector with the
                ' least white ends up first.
                If ((Kwadrant(i).AantalXplWit + Kwadrant(i).AantalWit) > (Kwadrant(j).AantalXplWit + Kwadrant(j).AantalWit)) Then
                    hlpSectorKwadrant = Kwadrant(i)
                    Kwadrant(i) = Kwadrant(j)
                    Kwadrant(j) = hlpSectorKwadrant
                    swapcount += 1
                End If
            Next i

        Loop Until swapcount = 0 And shell = 1

        'Met behulp van Kwadrant(), kies een TargetMove

        For Each foundKwadrant As SectorKwadrant In Kwadrant

            ' InStr is a substring test on the comma-separated list, so a sector is skipped
            ' whenever the dangerous field's name appears anywhere in it.
            If (InStr(foundKwadrant.Velden, MostDangerousVeld) = 0) Then

                flds = foundKwadrant.Velden.Split(",")
                For Each eld As String In flds
                    If MatrixPos(MatrixPos4KwadrantMember(eld)).Kleur = "Zwart" Then
                        Target_Move = eld
                        MiddenStep1 = True
                        Exit For

                    End If

                Next

            End If
            ' Exit For above leaves only the field loop; this check also stops the sector loop, so
            ' a later sector cannot overwrite the first pick.
            If MiddenStep1 = True Then Exit For

            flds = Nothing
        Next

    End Function

    ''' <summary>
    ''' Once white has made at least one move, the neighbours of the field in the txt_white text box
    ''' are looked up in Buren, and HuntCount rises if any of them is "Zwart". On the third such
    ''' turn the opening sectors are chosen again and the counter resets. A random case then picks a
    ''' non-white field from BeginSpelVelden1, BeginSpelVelden2 or the whole board.
    ''' </summary>
    Function BeginStep3() As Boolean

        BeginStep3 = False

        If AantalWhiteMoves >= 1 Then

            Dim szBuren As String = Buren.item(My.Forms.Xplosion.txt_white.Text)
            Dim flds As String() = szBuren.Split(",")
            Dim IntWhite As Long
            For Each fld As String In flds
                ' Neighbour entries are 1-based numbers, so one is subtracted to index the 0-based
                ' MatrixPos; CLng throws if an entry is not numeric.
                IntWhite = CLng(fld) - 1
                If MatrixPos(IntWhite).Kleur = "Zwart" Then
                    HuntCount += 1
                    ' Exit For makes HuntCount rise at most once per call, however many black
                    ' neighbours there are.
                    Exit For
                End If
            Next

        End If

        If HuntCount = 3 Then
            If TestRun Then MsgBox("White is hunting me, changing my sectors...")
            ChooseTacticsBeginSectoren()
            HuntCount = 0

        End If

        Dim RndSector As Long
        Dim AantalVrijeVelden As Long
        Dim SzBeginSectorVelden As String()


        ' Rnd returns a value in [0,1), so Int(3 * Rnd()) + 1 is 1, 2 or 3; 3 falls to Case Else
        ' and uses the whole board.
        RndSector = Int(3 * Rnd()) + 1
        Select Case RndSector

            Case 1

                SzBeginSectorVelden = BeginSpelVelden1.Split(",")
                For Each fld As String In SzBeginSectorVelden
                    If MatrixPos(MatrixPos4KwadrantMember(fld)).Kleur <> "Wit" Then
                        AantalVrijeVelden += 1
                    End If
                Next
                ' Draws a rank from 1 to the number of non-white fields. For example, 5 free
                ' fields and Rnd 0.5 give Int(2.5)+1 = 3, so the third non-white field in list
                ' order is taken. With no free fields the rank is 1, nothing matches, and the
                ' result is False.
                RndSector = Int(AantalVrijeVelden * Rnd) + 1
                AantalVrijeVelden = 0

                For Each fld As String In SzBeginSectorVelden
                    If MatrixPos(MatrixPos4KwadrantMember(fld)).Kleur <> "Wit" Then
                        AantalVrijeVelden += 1
                        ' The running count equals the rank exactly once, so the single assignment
                        ' needs no Exit For.
                        If AantalVrijeVelden = RndSector Then
                            Target_Move = fld
                            BeginStep3 = True
                        End If
                    End If
                Next

            Case 2
                SzBeginSectorVelden = BeginSpelVelden2.Split(",")
                For Each fld As String In SzBeginSectorVelden
                    If MatrixPos(MatrixPos4KwadrantMember(fld)).Kleur <> "Wit" Then
                        AantalVrijeVelden += 1
                    End If
                Next
                RndSector = Int(AantalVrijeVelden * Rnd) + 1
                AantalVrijeVelden = 0

                For Each fld As String In SzBeginSectorVelden
                    If MatrixPos(MatrixPos4KwadrantMember(fld)).Kleur <> "Wit" Then
                        AantalVrijeVelden += 1
                        If AantalVrijeVelden = RndSector Then
                            Target_Move = fld
                            BeginStep3 = True
                        End If
                    End If
                Next

            Case Else

                ' The sum of AantalZwart() and AantalGeen() serves as the count of non-white
                ' fields that the scan below ranks.
                AantalVrijeVelden = AantalZwart() + AantalGeen()
                RndSector = Int(AantalVrijeVelden * Rnd) + 1
                AantalVrijeVelden = 0

                For j = 0 To 63
                    If MatrixPos(j).Kleur <> "Wit" Then
                        AantalVrijeVelden += 1
                        If AantalVrijeVelden = RndSector Then
                            Target_Move = MatrixPos(j).Veld
                            BeginStep3 = True
                        End If
                    End If

                Next

        End Select

    End Function

    ''' <summary>
    ''' Takes the first opportunity for certain when exactly two white moves have been made, and
    ''' otherwise with roughly even odds.
    ''' </summary>
    Function BeginStep2(ByRef AantalOpportunities As Long) As Boolean

        BeginStep2 = False

        Dim X As Long = 0

        If AantalWhiteMoves = 2 And AantalOpportunities >= 1 Then

            Target_Move = Opportunities(0).veld
            BeginStep2 = True

        Else

            ' X runs from 1 to 10. InStr finds it only for odd X, since "10" does not occur in the
            ' string, so 5 of the 10 values take the opportunity.
            X = Int(10 * Rnd()) + 1
            If InStr("1,3,5,7,9", CStr(X)) <> 0 And AantalOpportunities >= 1 Then

                Target_Move = Opportunities(0).veld
                BeginStep2 = True

            End If

        End If

    End Function

    ''' <summary>
    ''' Reads a Target_Move set before this call. On white's first move, if that field is one of the
    ''' eight fields beside a corner, it is replaced by that corner. Otherwise Target_Move is left
    ''' alone and the result is False.
    ''' </summary>
    Function BeginStep1() As Boolean

        Dim inr As Long

        BeginStep1 = False

        If AantalWhiteMoves = 1 Then

            ' InStr returns the 1-based position in the concatenated pairs, and Mid reads the two
            ' characters there. For example, "B8" is found at position 7, Mid yields "B8", and the
            ' move becomes "A8".
            inr = InStr("A2A7B1B8G1G8H2H7", Target_Move)

            If inr <> 0 Then

                Select Case (Mid("A2A7B1B8G1G8H2H7", inr, 2))

                    Case "A2", "B1"

                        Target_Move = "A1"
                        BeginStep1 = True

                    Case "A7", "B8"

                        Target_Move = "A8"
                        BeginStep1 = True

                    Case "G1", "H2"

                        Target_Move = "H1"
                        BeginStep1 = True

                    Case "G8", "H7"

                        Target_Move = "H8"
                        BeginStep1 = True

                End Select

            End If

        End If

    End Function

    ''' <summary>
    ''' Reorders Kwadrant in place with the same comb sort as MiddenStep1, putting the highest
    ''' AantalXplZwart plus AantalZwart first; ties keep no guaranteed order.
    ''' </summary>
    Sub SorteerKwadrantHighestBlackOnTop()

        Dim shell As Long = Kwadrant.Length - 1
        Dim swapcount As Integer
        Dim hlpSectorKwadrant As SectorKwadrant
        Dim i As Long, j As Long

        Do

            shell = Int(shell / 1.3)
            If shell < 1 Then shell = 1

            swapcount = 0

            For i = 0 To Kwadrant.Length - 1 - shell
                j = i + shell
                ' Swapping when the left total is smaller gives descending order.
                If ((Kwadrant(i).AantalXplZwart + Kwadrant(i).AantalZwart) < (Kwadrant(j).AantalXplZwart + Kwadrant(j).AantalZwart)) Then
                    hlpSectorKwadrant = Kwadrant(i)
                    Kwadrant(i) = Kwadrant(j)
                    Kwadrant(j) = hlpSectorKwadrant
                    swapcount += 1
                End If
            Next i

        Loop Until swapcount = 0 And shell = 1


    End Sub

    ''' <summary>
    ''' Same comb sort, ordering sectors by AantalXplWit plus AantalWit from highest to lowest;
    ''' EindStep1 walks the result from the end to reach the least white first.
    ''' </summary>
    Sub SorteerKwadrantHighestWhiteOnTop()

        Dim shell As Long = Kwadrant.Length - 1
        Dim swapcount As Integer
        Dim hlpSectorKwadrant As SectorKwadrant
        Dim i As Long, j As Long

        Do

            shell = Int(shell / 1.3)
            If shell < 1 Then shell = 1

            swapcount = 0

            For i = 0 To Kwadrant.Length - 1 - shell
                j = i + shell
                If ((Kwadrant(i).AantalXplWit + Kwadrant(i).AantalWit) < (Kwadrant(j).AantalXplWit + Kwadrant(j).AantalWit)) Then
                    hlpSectorKwadrant = Kwadrant(i)
                    Kwadrant(i) = Kwadrant(j)
                    Kwadrant(j) = hlpSectorKwadrant
                    swapcount += 1
                End If
            Next i

        Loop Until swapcount = 0 And shell = 1

    End Sub

    ''' <summary>
    ''' Alternates between two modes through LastHitAndRunAction. Both modes first take an
    ''' opportunity that has white, then try escapes when AantalZwart() is 4 or less. After that,
    ''' "Hit" picks a random safe black field in the most black sector and switches to "Run". "Run"
    ''' instead takes a safe black field from the least white sector and switches to "Hit". Any
    ''' other mode value matches no case and returns False.
    ''' </summary>
    Function EindStep1() As Boolean

        Dim flds As String()
        Dim RndVeld As Long = 0
        Dim RndLst As Long = 0

        EindStep1 = False

        Select Case LastHitAndRunAction
            Case "Hit"

                ' The first pass accepts only opportunities with explosive white and the second
                ' any with plain white, so an explosive target always wins. Exit Function leaves
                ' the mode at "Hit".
                If Opportunities IsNot Nothing Then
                    If Opportunities.Count >= 1 Then
                        For n = 0 To Opportunities.Count - 1
                            If Opportunities(n).AantalXplWit <> 0 Then
                                Target_Move = Opportunities(n).veld
                                EindStep1 = True
                                If TestRun Then MsgBox("[m1] Should run away but Taking Opportunity " & Target_Move)
                                Exit Function
                            End If
                        Next
                    End If
                End If


                If Opportunities IsNot Nothing Then
                    If Opportunities.Count >= 1 Then
                        For n = 0 To Opportunities.Count - 1
                            If Opportunities(n).AantalWit <> 0 Then
                                Target_Move = Opportunities(n).veld
                                EindStep1 = True
                                If TestRun Then MsgBox("[m2] Should run away but Taking Opportunity " & Target_Move)
                                Exit Function
                            End If
                        Next
                    End If
                End If


                SorteerKwadrantHighestBlackOnTop()

                ' Safe black fields in the top sector are counted before the escape attempts;
                ' those attempts do not reorder Kwadrant, so flds stays valid for the pick below.
                flds = Kwadrant(0).Velden.Split(",")

                For Each fld As String In flds
                    If MatrixPos(MatrixPos4KwadrantMember(fld)).Kleur = "Zwart" And HeeftExplosieveWitteBuurman(fld) = False _
                        Then RndVeld += 1

                Next

                ' The function tries a free safe corner first, then any free safe field; either
                ' success returns without changing the mode.
                If AantalZwart() <= 4 Then
                    If TryEscapeToCorners() Then
                        If TestRun Then MsgBox("[m3] Eindstep 1, ik tel er minder dan 5 en ga naar hoek :" & Target_Move & "nZwart=" & AantalZwart())
                        EindStep1 = True
                        Exit Function
                    End If
                End If

                If AantalZwart() <= 4 Then
                    If EscapeToAnySafeGeen() Then
                        If TestRun Then MsgBox("[m4] Eindstep 1, ik tel er minder dan 5 en ga naar vrije zonder kleur :" & Target_Move & "nZwart=" & AantalZwart())
                        EindStep1 = True
                        Exit Function
                    End If
                End If

                ' Draws a random rank among the counted fields; for example, 3 safe fields and Rnd
                ' 0.9 give Int(2.7)+1 = 3. If none were counted, nothing matches and the result
                ' stays False.
                RndLst = Int(RndVeld * Rnd()) + 1
                RndVeld = 0


                For Each fld As String In flds
                    If MatrixPos(MatrixPos4KwadrantMember(fld)).Kleur = "Zwart" And HeeftExplosieveWitteBuurman(fld) = False Then
                        RndVeld += 1
                        If RndVeld = RndLst Then
                            Target_Move = fld
                            If TestRun Then MsgBox("[m5] Running away to " & Target_Move)
                            EindStep1 = True
                            Exit For
                        End If
                    End If
                Next

                ' Reached whether or not a field was chosen, so the mode flips to "Run" even on
                ' failure.
                LastHitAndRunAction = "Run"

            ' Unlike in "Hit", opportunity picks here use Exit For and fall through, so the mode
            ' still flips back to "Hit" at the end.
            Case "Run"

                If Opportunities IsNot Nothing Then
                    If Opportunities.Count >= 1 Then
                        For n = 0 To Opportunities.Count - 1
                            If Opportunities(n).AantalXplWit <> 0 Then
                                Target_Move = Opportunities(n).veld
                                EindStep1 = True
                                If TestRun Then MsgBox("[m6] Hitting Xplosive one hard with Taking Opportunity " & Target_Move)
                                Exit For
                            End If
                        Next
                    End If
                End If


                If EindStep1 = False Then
                    If Opportunities IsNot Nothing Then
                        If Opportunities.Count >= 1 Then
                            For n = 0 To Opportunities.Count - 1
                                If Opportunities(n).AantalWit <> 0 Then
                                    Target_Move = Opportunities(n).veld
                                    EindStep1 = True
                                    If TestRun Then MsgBox("[m7] Hitting none explosive one hard with Taking Opportunity " & Target_Move)
                                    Exit For
                                End If
                            Next
                        End If
                    End If
                End If


                'Down here when no opportunities available

                If EindStep1 = False Then

                    ' These escapes exit before the flip, so a successful escape leaves the mode
                    ' at "Run".
                    If AantalZwart() <= 4 Then
                        If TryEscapeToCorners() Then
                            If TestRun Then MsgBox("[m8] Eindstep 1, ik tel er minder dan 5 en ga naar hoek :" & Target_Move & "nZwart=" & AantalZwart())
                            EindStep1 = True
                            Exit Function
                        End If
                    End If

                    If AantalZwart() <= 4 Then
                        If EscapeToAnySafeGeen() Then
                            If TestRun Then MsgBox("[m9] Eindstep 1, ik tel er minder dan 5 en ga naar vrije zonder kleur :" & Target_Move & "nZwart=" & AantalZwart())
                            EindStep1 = True
                            Exit Function
                        End If
                    End If

                    SorteerKwadrantHighestWhiteOnTop()
                    RndVeld = 0

                    ' Walking from the last index visits sectors from least white upward. Only
                    ' sectors with an AantalZwart of one or more are opened, and the first safe
                    ' "Zwart" field found is taken.
                    For j = Kwadrant.Length - 1 To 0 Step -1


                        If Kwadrant(j).AantalZwart >= 1 Then
                            flds = Kwadrant(j).Velden.Split(",")

                            For Each fld As String In flds
                                If MatrixPos(MatrixPos4KwadrantMember(fld)).Kleur = "Zwart" Then
                                    If HeeftExplosieveWitteBuurman(fld) = False Then
                                        Target_Move = fld
                                        EindStep1 = True
                                        If TestRun Then MsgBox("[m10] Hitting hard failed, running to " & Target_Move)
                                        Exit For
                                    End If
                                End If
                            Next

                        End If

                        If EindStep1 Then Exit For
                        flds = Nothing

                    Next
                End If

                LastHitAndRunAction = "Hit"


        End Select

    End Function

    ''' <summary>
    ''' Counts the corners that are "Geen" with no explosive white neighbour, then picks one by rank
    ''' in the order A1, A8, H1, H8. For example, with A8 and H8 free and Rnd 0.7, Int(1.4)+1 = 2
    ''' selects H8. Returns False when no corner qualifies.
    ''' </summary>
    Private Function TryEscapeToCorners() As Boolean

        TryEscapeToCorners = False

        Dim AantalVrijeHoeken As Long

        If MatrixPos(MatrixPos4KwadrantMember("A1")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("A1")).Veld) = False Then

            AantalVrijeHoeken += 1
        End If
        If MatrixPos(MatrixPos4KwadrantMember("A8")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("A8")).Veld) = False Then

            AantalVrijeHoeken += 1
        End If
        If MatrixPos(MatrixPos4KwadrantMember("H1")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("H1")).Veld) = False Then

            AantalVrijeHoeken += 1
        End If
        If MatrixPos(MatrixPos4KwadrantMember("H8")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("H8")).Veld) = False Then

            AantalVrijeHoeken += 1
        End If

        'Kies Rndsector
        If AantalVrijeHoeken >= 1 Then
            ' The second pass repeats the same four tests in the same order, so its running count
            ' lines up with the rank drawn here.
            Dim tmpRndLst As Long = Int(AantalVrijeHoeken * Rnd()) + 1
            Dim tmpRndVeld As Long = 0

            If MatrixPos(MatrixPos4KwadrantMember("A1")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("A1")).Veld) = False Then
                tmpRndVeld += 1
                If tmpRndVeld = tmpRndLst Then
                    Target_Move = "A1"
                    TryEscapeToCorners = True
                    Exit Function
                End If
            End If
            If MatrixPos(MatrixPos4KwadrantMember("A8")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("A8")).Veld) = False Then
                tmpRndVeld += 1
                If tmpRndVeld = tmpRndLst Then
                    Target_Move = "A8"
                    TryEscapeToCorners = True
                    Exit Function
                End If
            End If
            If MatrixPos(MatrixPos4KwadrantMember("H1")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("H1")).Veld) = False Then
                tmpRndVeld += 1
                If tmpRndVeld = tmpRndLst Then
                    Target_Move = "H1"
                    TryEscapeToCorners = True
                    Exit Function
                End If
            End If
            If MatrixPos(MatrixPos4KwadrantMember("H8")).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(MatrixPos4KwadrantMember("H8")).Veld) = False Then
                tmpRndVeld += 1
                If tmpRndVeld = tmpRndLst Then
                    Target_Move = "H8"
                    TryEscapeToCorners = True
                    Exit Function
                End If
            End If

        End If
    End Function

    ''' <summary>
    ''' Applies the same count-then-rank draw over all 64 MatrixPos entries, taking a random "Geen"
    ''' field with no explosive white neighbour.
    ''' </summary>
    Private Function EscapeToAnySafeGeen() As Boolean

        EscapeToAnySafeGeen = False

        Dim RndVeld As Long = 0
        Dim RndLst As Long = 0

        For n = 0 To 63
            If MatrixPos(n).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(n).Veld) = False Then
                RndVeld += 1
            End If

        Next

        ' A count of zero would still yield rank 1; returning here leaves Target_Move untouched
        ' and the result False.
        If RndVeld = 0 Then Exit Function

        RndLst = Int(RndVeld * Rnd()) + 1
        RndVeld = 0

        For n = 0 To 63
            If MatrixPos(n).Kleur = "Geen" And HeeftExplosieveWitteBuurman(MatrixPos(n).Veld) = False Then
                RndVeld += 1
                If RndVeld = RndLst Then
                    Target_Move = MatrixPos(n).Veld
                    If TestRun Then MsgBox("[EscapeToAnySafeGeen] In de verdrukking, uitwijken naar hopelijk veilig " & Target_Move)
                    EscapeToAnySafeGeen = True
                    Exit Function
                End If
            End If
        Next

    End Function

End Module
