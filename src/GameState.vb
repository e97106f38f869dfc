''' <summary>
''' Holds the shared, module-wide state of a game played on an 8 by 8 grid of squares named A1 to
''' H8, plus the routines that fill its lookup tables and repaint the board. MatrixPos keeps one
''' record per square at index row * 8 + (digit - 1), with rows A to H and digits 1 to 8. Buren
''' lists each square's orthogonal neighbours as 1-based numbers on that same scale, and Kwadrant
''' divides the board into twelve overlapping 3 by 3 sectors with per-sector counters. InitBuren,
''' InitMatrixPos and InitKwadrant each fill one of these tables, and InitBuren can run only once
''' per dictionary because Dictionary.Add throws on a duplicate key. ResetBoard repaints the square
''' images on the Xplosion form in the same light and dark pattern that InitMatrixPos records, and
''' it touches no other state. The remaining public fields are flags, counters and snapshot slots
''' that any part of the program can read or change.
''' </summary>
Module GameState
    ''' <summary>
    ''' One square's record in MatrixPos. InitMatrixPos sets Kleur to "Geen" and Waarde to 0 for
    ''' every square, and sets Max to the number of neighbours Buren lists for that square.
    ''' </summary>
    Public Structure DamVeld
        ''' <summary>
        ''' VBFixedString only affects how the Visual Basic file functions such as FilePut and
        ''' FileGet store the field; in memory it is an ordinary String. Every name InitMatrixPos
        ''' assigns is exactly two characters, so each fits that width.
        ''' </summary>
        <VBFixedString(2)> Public Veld As String
        Public Achtergrond As String
        Public Kleur As String
        Public Waarde As Long
        ''' <summary>
        ''' Equals the length of the square's Buren list: 2 on the four corners, 3 on the other edge
        ''' squares and 4 inside. For example, A1 has Buren "2, 9" and Max 2, and B2 has "2, 9, 11,
        ''' 18" and Max 4.
        ''' </summary>
        Public Max As Long
    End Structure

    ''' <summary>
    ''' Snapshot form of DamVeld, used by MatrixPosSaved. It is a separate structure with an extra
    ''' RIX_ID field, so a DamVeld cannot be assigned to it directly; copying a square means moving
    ''' Veld, Achtergrond, Kleur, Waarde and Max one at a time.
    ''' </summary>
    Public Structure SavedDamVeld
        Public RIX_ID As Integer
        <VBFixedString(2)> Public Veld As String
        Public Achtergrond As String
        Public Kleur As String
        Public Waarde As Long
        Public Max As Long
    End Structure

    ''' <summary>
    ''' Counters for one 3 by 3 sector. InitKwadrantKHP zeroes all five counts, Velden holds the
    ''' sector's nine square names joined by commas without spaces, and SectorNummer is the 1-based
    ''' position of the sector in Kwadrant.
    ''' </summary>
    Public Structure SectorKwadrant
        Public AantalWit As Long
        Public AantalZwart As Long
        Public AantalGeen As Long
        Public AantalXplWit As Long
        Public AantalXplZwart As Long
        Public Velden As String
        Public SectorNummer As Long
    End Structure
    ''' <summary>
    ''' Pairs a square name with the same four colour counts a sector keeps, without the
    ''' empty-square count. Dangers and Opportunities are arrays of this type.
    ''' </summary>
    Public Structure NeighboursWhite
        Public veld As String
        Public AantalWit As Long
        Public AantalZwart As Long
        Public AantalXplWit As Long
        Public AantalXplZwart As Long
    End Structure
    ''' <summary>
    ''' Entry type of the RestorePoints array, recording which side moved, the move numbers and
    ''' targets for both sides, and a GameInstance number. LastTarget is typed Object while the
    ''' other target fields are Strings, so a value read from it has to be converted before use as
    ''' text.
    ''' </summary>
    Public Structure RestoreIndex
        Public ID As Integer
        Public GameInstance As Long
        Public MoveMadeBy As String
        Public LastMoveNummer As Integer
        Public LastTarget As Object
        Public MoveMadeTo As String
        Public OpponentLastMoveNummer As String
        Public OpponentLastTarget As String
    End Structure

    ''' <summary>
    ''' 64 squares, at index = row * 8 + digit - 1 with A as row 0, so A1 is 0, B1 is 8 and H8 is
    ''' 63. Buren numbers are this index plus 1. Until InitMatrixPos runs, Veld, Achtergrond and
    ''' Kleur are Nothing and the numeric fields are 0.
    ''' </summary>
    Public MatrixPos(63) As DamVeld
    Public RestorePointSequence As Long = 0
    ''' <summary>
    ''' Twenty snapshot slots, first index 0 to 19. Each slot holds all 64 squares, with the second
    ''' index laid out the same way as MatrixPos.
    ''' </summary>
    Public MatrixPosSaved(19, 63) As SavedDamVeld
    ''' <summary>
    ''' Twelve sectors, indices 0 to 11, filled by InitKwadrant; entry i gets SectorNummer i + 1.
    ''' </summary>
    Public Kwadrant(11) As SectorKwadrant
    Public AantalTacticsMoves As Long = 0
    Public StageGame As String = "Beginspel"
    ''' <summary>
    ''' Both start as empty strings, whereas CurrentPlayer, Target_Move and Opponent below start as
    ''' Nothing until assigned.
    ''' </summary>
    Public BeginSpelVelden1 As String = ""
    Public BeginSpelVelden2 As String = ""
    Public CurrentPlayer As String
    Public Target_Move As String
    Public Opponent As String
    ''' <summary>
    ''' Maps a square name to its orthogonal neighbours as 1-based numbers separated by a comma and
    ''' a space. For example, "B2" maps to "2, 9, 11, 18", which are A2, B1, B3 and C2. With no As
    ''' clause the field is typed Object, so calls such as Add bind at run time. It stays empty
    ''' until InitBuren fills it.
    ''' </summary>
    Public Buren = New Dictionary(Of String, String)
    ''' <summary>
    ''' Dangers, Opportunities and RestorePoints are declared without a size, so each is Nothing
    ''' until an array is assigned or ReDim sizes it. Reading Length or an element before that
    ''' raises NullReferenceException.
    ''' </summary>
    Public Dangers As NeighboursWhite()
    Public Opportunities As NeighboursWhite()
    Public RestorePoints As RestoreIndex()
    Public LastHitAndRunAction As String = "Run"
    Public HuntCount As Long = 0
    Public RunningAnimation As Boolean = False
    Public TestRun As Boolean = False
    Public ZetMetMuisToegestaan As Boolean = False
    Public RecycleRestorePointReached As Boolean = False
    Public SaveGameInstance As Long = 1
    Public SleepTime As Long = 100
    Public ResponseTime As Long = 500 'ms
    ''' <summary>
    ''' These move and wait flags start False, as do MoveInProgress, GameInProgress, UserInterrupt
    ''' and Autoplay below; nothing in this module sets them.
    ''' </summary>
    Public BlackHasMadeaMove As Boolean = False
    Public FirstMoveHasBeenMade As Boolean = False
    Public BlackWaiting4Move As Boolean = False
    Public WhiteWaiting4Move As Boolean = False
    ''' <summary>
    ''' Both cursors are Nothing until assigned.
    ''' </summary>
    Public BlackCursor As Cursor
    Public WhiteCursor As Cursor
    Public AantalCheatMoves As Long = 0
    Public AantalWhiteMoves As Long = 0
    Public AantalBlackMoves As Long = 0
    Public CheatBorder As Long = 10
    Public MoveInProgress As Boolean = False
    Public GameInProgress As Boolean = False
    Public UserInterrupt As Boolean = False
    Public Autoplay As Boolean = False

    ''' <summary>
    ''' Fills Buren for all 64 squares, numbered A1 = 1 to H8 = 64 row by row. A square numbered n
    ''' has neighbours n - 8 and n + 8 on the previous and next letter and n - 1 and n + 1 on the
    ''' previous and next digit; entries that would leave the board are dropped. Dictionary.Add
    ''' throws ArgumentException for a key that is already present, so a second call on the same
    ''' dictionary fails at A1.
    ''' </summary>
    Public Sub InitBuren()
        ' A1 = 1 is a corner, so it has no previous letter or digit and keeps only 2 (A2) and 9
        ' (B1).
        Buren.Add("A1", "2, 9")
        Buren.Add("A2", "1, 3, 10")
        Buren.Add("A3", "2, 4, 11")
        Buren.Add("A4", "3, 5, 12")
        Buren.Add("A5", "4, 6, 13")
        Buren.Add("A6", "5, 7, 14")
        Buren.Add("A7", "6, 8, 15")
        ' A8 = 8 has no next digit, so only 7 (A7) and 16 (B8) remain.
        Buren.Add("A8", "7, 16")
        Buren.Add("B1", "1, 10, 17")
        ' Inner square B2 = 10 has all four: 10 - 8 = 2, 10 - 1 = 9, 10 + 1 = 11 and 10 + 8 = 18.
        Buren.Add("B2", "2, 9, 11, 18")
        Buren.Add("B3", "3, 10, 12, 19")
        Buren.Add("B4", "4, 11, 13, 20")
        Buren.Add("B5", "5, 12, 14, 21")
        Buren.Add("B6", "6, 13, 15, 22")
        Buren.Add("B7", "7, 14, 16, 23")
        Buren.Add("B8", "8, 15, 24")
        Buren.Add("C1", "9, 18, 25")
        Buren.Add("C2", "10, 17, 19, 26")
        Buren.Add("C3", "11, 18, 20, 27")
        Buren.Add("C4", "12, 19, 21, 28")
        Buren.Add("C5", "13, 20, 22, 29")
        Buren.Add("C6", "14, 21, 23, 30")
        Buren.Add("C7", "15, 22, 24, 31")
        Buren.Add("C8", "16, 23, 32")
        Buren.Add("D1", "17, 26, 33")
        Buren.Add("D2", "18, 25, 27, 34")
        Buren.Add("D3", "19, 26, 28, 35")
        Buren.Add("D4", "20, 27, 29, 36")
        Buren.Add("D5", "21, 28, 30, 37")
        Buren.Add("D6", "22, 29, 31, 38")
        Buren.Add("D7", "23, 30, 32, 39")
        Buren.Add("D8", "24, 31, 40")
        Buren.Add("E1", "25, 34, 41")
        Buren.Add("E2", "26, 33, 35, 42")
        Buren.Add("E3", "27, 34, 36, 43")
        Buren.Add("E4", "28, 35, 37, 44")
        Buren.Add("E5", "29, 36, 38, 45")
        Buren.Add("E6", "30, 37, 39, 46")
        Buren.Add("E7", "31, 38, 40, 47")
        Buren.Add("E8", "32, 39, 48")
        Buren.Add("F1", "33, 42, 49")
        Buren.Add("F2", "34, 41, 43, 50")
        Buren.Add("F3", "35, 42, 44, 51")
        Buren.Add("F4", "36, 43, 45, 52")
        Buren.Add("F5", "37, 44, 46, 53")
        Buren.Add("F6", "38, 45, 47, 54")
        Buren.Add("F7", "39, 46, 48, 55")
        Buren.Add("F8", "40, 47, 56")
        Buren.Add("G1", "41, 50, 57")
        Buren.Add("G2", "42, 49, 51, 58")
        Buren.Add("G3", "43, 50, 52, 59")
        Buren.Add("G4", "44, 51, 53, 60")
        Buren.Add("G5", "45, 52, 54, 61")
        Buren.Add("G6", "46, 53, 55, 62")
        Buren.Add("G7", "47, 54, 56, 63")
        Buren.Add("G8", "48, 55, 64")
        ' The last row has no n + 8 entries; for example, H1 = 57 lists only 49 (G1) and 58 (H2).
        Buren.Add("H1", "49, 58")
        Buren.Add("H2", "50, 57, 59")
        Buren.Add("H3", "51, 58, 60")
        Buren.Add("H4", "52, 59, 61")
        Buren.Add("H5", "53, 60, 62")
        Buren.Add("H6", "54, 61, 63")
        Buren.Add("H7", "55, 62, 64")
        Buren.Add("H8", "56, 63")
    End Sub

    ''' <summary>
    ''' Writes every field of all 64 MatrixPos entries, so rerunning it also clears any Kleur and
    ''' Waarde set since. Backgrounds follow a checkerboard: take A as row 0 and digit minus one as
    ''' the column; an even sum gets "vlakwit" and an odd sum gets "vlakzwart". ResetBoard paints
    ''' the same pattern.
    ''' </summary>
    Public Sub InitMatrixPos()

        ' Index 0 is A1: row 0 plus column 0 is even, so vlakwit; it is a corner, so Max 2.
        MatrixPos(0).Veld = "A1"
        MatrixPos(0).Achtergrond = "vlakwit"
        MatrixPos(0).Kleur = "Geen"
        MatrixPos(0).Waarde = 0
        MatrixPos(0).Max = 2

        MatrixPos(1).Veld = "A2"
        MatrixPos(1).Achtergrond = "vlakzwart"
        MatrixPos(1).Kleur = "Geen"
        MatrixPos(1).Waarde = 0
        MatrixPos(1).Max = 3

        MatrixPos(2).Veld = "A3"
        MatrixPos(2).Achtergrond = "vlakwit"
        MatrixPos(2).Kleur = "Geen"
        MatrixPos(2).Waarde = 0
        MatrixPos(2).Max = 3

        ' From this entry on, Achtergrond is assigned before Veld; the order makes no difference
        ' because these are independent field assignments.
        MatrixPos(3).Achtergrond = "vlakzwart"
        MatrixPos(3).Veld = "A4"
        MatrixPos(3).Kleur = "Geen"
        MatrixPos(3).Waarde = 0
        MatrixPos(3).Max = 3

        MatrixPos(4).Achtergrond = "vlakwit"
        MatrixPos(4).Veld = "A5"
        MatrixPos(4).Kleur = "Geen"
        MatrixPos(4).Waarde = 0
        MatrixPos(4).Max = 3

        MatrixPos(5).Achtergrond = "vlakzwart"
        MatrixPos(5).Veld = "A6"
        MatrixPos(5).Kleur = "Geen"
        MatrixPos(5).Waarde = 0
        MatrixPos(5).Max = 3

        MatrixPos(6).Achtergrond = "vlakwit"
        MatrixPos(6).Veld = "A7"
        MatrixPos(6).Kleur = "Geen"
        MatrixPos(6).Waarde = 0
        MatrixPos(6).Max = 3

        MatrixPos(7).Achtergrond = "vlakzwart"
        MatrixPos(7).Veld = "A8"
        MatrixPos(7).Kleur = "Geen"
        MatrixPos(7).Waarde = 0
        MatrixPos(7).Max = 2

        ' B1 is index 8: row 1 plus column 0 is odd, so each new letter starts on the opposite
        ' colour from the previous letter. It is an edge square, so Max 3.
        MatrixPos(8).Achtergrond = "vlakzwart"
        MatrixPos(8).Veld = "B1"
        MatrixPos(8).Kleur = "Geen"
        MatrixPos(8).Waarde = 0
        MatrixPos(8).Max = 3

        ' B2 is index 9, the first inner square: 1 + 1 is even, so vlakwit, with Max 4.
        MatrixPos(9).Achtergrond = "vlakwit"
        MatrixPos(9).Veld = "B2"
        MatrixPos(9).Kleur = "Geen"
        MatrixPos(9).Waarde = 0
        MatrixPos(9).Max = 4

        MatrixPos(10).Achtergrond = "vlakzwart"
        MatrixPos(10).Veld = "B3"
        MatrixPos(10).Kleur = "Geen"
        MatrixPos(10).Waarde = 0
        MatrixPos(10).Max = 4

        MatrixPos(11).Achtergrond = "vlakwit"
        MatrixPos(11).Veld = "B4"
        MatrixPos(11).Kleur = "Geen"
        MatrixPos(11).Waarde = 0
        MatrixPos(11).Max = 4

        MatrixPos(12).Achtergrond = "vlakzwart"
        MatrixPos(12).Veld = "B5"
        MatrixPos(12).Kleur = "Geen"
        MatrixPos(12).Waarde = 0
        MatrixPos(12).Max = 4

        MatrixPos(13).Achtergrond = "vlakwit"
        MatrixPos(13).Veld = "B6"
        MatrixPos(13).Kleur = "Geen"
        MatrixPos(13).Waarde = 0
        MatrixPos(13).Max = 4

        MatrixPos(14).Achtergrond = "vlakzwart"
        MatrixPos(14).Veld = "B7"
        MatrixPos(14).Kleur = "Geen"
        MatrixPos(14).Waarde = 0
        MatrixPos(14).Max = 4

        MatrixPos(15).Achtergrond = "vlakwit"
        MatrixPos(15).Veld = "B8"
        MatrixPos(15).Kleur = "Geen"
        MatrixPos(15).Waarde = 0
        MatrixPos(15).Max = 3

        MatrixPos(16).Achtergrond = "vlakwit"
        MatrixPos(16).Veld = "C1"
        MatrixPos(16).Kleur = "Geen"
        MatrixPos(16).Waarde = 0
        MatrixPos(16).Max = 3

        MatrixPos(17).Achtergrond = "vlakzwart"
        MatrixPos(17).Veld = "C2"
        MatrixPos(17).Kleur = "Geen"
        MatrixPos(17).Waarde = 0
        MatrixPos(17).Max = 4

        MatrixPos(18).Achtergrond = "vlakwit"
        MatrixPos(18).Veld = "C3"
        MatrixPos(18).Kleur = "Geen"
        MatrixPos(18).Waarde = 0
        MatrixPos(18).Max = 4

        MatrixPos(19).Achtergrond = "vlakzwart"
        MatrixPos(19).Veld = "C4"
        MatrixPos(19).Kleur = "Geen"
        MatrixPos(19).Waarde = 0
        MatrixPos(19).Max = 4

        MatrixPos(20).Achtergrond = "vlakwit"
        MatrixPos(20).Veld = "C5"
        MatrixPos(20).Kleur = "Geen"
        MatrixPos(20).Waarde = 0
        MatrixPos(20).Max = 4

        MatrixPos(21).Achtergrond = "vlakzwart"
        MatrixPos(21).Veld = "C6"
        MatrixPos(21).Kleur = "Geen"
        MatrixPos(21).Waarde = 0
        MatrixPos(21).Max = 4

        MatrixPos(22).Achtergrond = "vlakwit"
        MatrixPos(22).Veld = "C7"
        MatrixPos(22).Kleur = "Geen"
        MatrixPos(22).Waarde = 0
        MatrixPos(22).Max = 4

        MatrixPos(23).Achtergrond = "vlakzwart"
        MatrixPos(23).Veld = "C8"
        MatrixPos(23).Kleur = "Geen"
        MatrixPos(23).Waarde = 0
        MatrixPos(23).Max = 3

        MatrixPos(24).Achtergrond = "vlakzwart"
        MatrixPos(24).Veld = "D1"
        MatrixPos(24).Kleur = "Geen"
        MatrixPos(24).Waarde = 0
        MatrixPos(24).Max = 3

        MatrixPos(25).Achtergrond = "vlakwit"
        MatrixPos(25).Veld = "D2"
        MatrixPos(25).Kleur = "Geen"
        MatrixPos(25).Waarde = 0
        MatrixPos(25).Max = 4

        MatrixPos(26).Achtergrond = "vlakzwart"
        MatrixPos(26).Veld = "D3"
        MatrixPos(26).Kleur = "Geen"
        MatrixPos(26).Waarde = 0
        MatrixPos(26).Max = 4

        MatrixPos(27).Achtergrond = "vlakwit"
        MatrixPos(27).Veld = "D4"
        MatrixPos(27).Kleur = "Geen"
        MatrixPos(27).Waarde = 0
        MatrixPos(27).Max = 4

        MatrixPos(28).Achtergrond = "vlakzwart"
        MatrixPos(28).Veld = "D5"
        MatrixPos(28).Kleur = "Geen"
        MatrixPos(28).Waarde = 0
        MatrixPos(28).Max = 4

        MatrixPos(29).Achtergrond = "vlakwit"
        MatrixPos(29).Veld = "D6"
        MatrixPos(29).Kleur = "Geen"
        MatrixPos(29).Waarde = 0
        MatrixPos(29).Max = 4

        MatrixPos(30).Achtergrond = "vlakzwart"
        MatrixPos(30).Veld = "D7"
        MatrixPos(30).Kleur = "Geen"
        MatrixPos(30).Waarde = 0
        MatrixPos(30).Max = 4

        MatrixPos(31).Achtergrond = "vlakwit"
        MatrixPos(31).Veld = "D8"
        MatrixPos(31).Kleur = "Geen"
        MatrixPos(31).Waarde = 0
        MatrixPos(31).Max = 3

        MatrixPos(32).Achtergrond = "vlakwit"
        MatrixPos(32).Veld = "E1"
        MatrixPos(32).Kleur = "Geen"
        MatrixPos(32).Waarde = 0
        MatrixPos(32).Max = 3

        MatrixPos(33).Achtergrond = "vlakzwart"
        MatrixPos(33).Veld = "E2"
        MatrixPos(33).Kleur = "Geen"
        MatrixPos(33).Waarde = 0
        MatrixPos(33).Max = 4

        MatrixPos(34).Achtergrond = "vlakwit"
        MatrixPos(34).Veld = "E3"
        MatrixPos(34).Kleur = "Geen"
        MatrixPos(34).Waarde = 0
        MatrixPos(34).Max = 4

        MatrixPos(35).Achtergrond = "vlakzwart"
        MatrixPos(35).Veld = "E4"
        MatrixPos(35).Kleur = "Geen"
        MatrixPos(35).Waarde = 0
        MatrixPos(35).Max = 4

        MatrixPos(36).Achtergrond = "vlakwit"
        MatrixPos(36).Veld = "E5"
        MatrixPos(36).Kleur = "Geen"
        MatrixPos(36).Waarde = 0
        MatrixPos(36).Max = 4

        MatrixPos(37).Achtergrond = "vlakzwart"
        MatrixPos(37).Veld = "E6"
        MatrixPos(37).Kleur = "Geen"
        MatrixPos(37).Waarde = 0
        MatrixPos(37).Max = 4

        MatrixPos(38).Achtergrond = "vlakwit"
        MatrixPos(38).Veld = "E7"
        MatrixPos(38).Kleur = "Geen"
        MatrixPos(38).Waarde = 0
        MatrixPos(38).Max = 4

        MatrixPos(39).Achtergrond = "vlakzwart"
        MatrixPos(39).Veld = "E8"
        MatrixPos(39).Kleur = "Geen"
        MatrixPos(39).Waarde = 0
        MatrixPos(39).Max = 3

        MatrixPos(40).Achtergrond = "vlakzwart"
        MatrixPos(40).Veld = "F1"
        MatrixPos(40).Kleur = "Geen"
        MatrixPos(40).Waarde = 0
        MatrixPos(40).Max = 3

        MatrixPos(41).Achtergrond = "vlakwit"
        MatrixPos(41).Veld = "F2"
        MatrixPos(41).Kleur = "Geen"
        MatrixPos(41).Waarde = 0
        MatrixPos(41).Max = 4

        MatrixPos(42).Achtergrond = "vlakzwart"
        MatrixPos(42).Veld = "F3"
        MatrixPos(42).Kleur = "Geen"
        MatrixPos(42).Waarde = 0
        MatrixPos(42).Max = 4

        MatrixPos(43).Achtergrond = "vlakwit"
        MatrixPos(43).Veld = "F4"
        MatrixPos(43).Kleur = "Geen"
        MatrixPos(43).Waarde = 0
        MatrixPos(43).Max = 4

        MatrixPos(44).Achtergrond = "vlakzwart"
        MatrixPos(44).Veld = "F5"
        MatrixPos(44).Kleur = "Geen"
        MatrixPos(44).Waarde = 0
        MatrixPos(44).Max = 4

        MatrixPos(45).Achtergrond = "vlakwit"
        MatrixPos(45).Veld = "F6"
        MatrixPos(45).Kleur = "Geen"
        MatrixPos(45).Waarde = 0
        MatrixPos(45).Max = 4

        MatrixPos(46).Achtergrond = "vlakzwart"
        MatrixPos(46).Veld = "F7"
        MatrixPos(46).Kleur = "Geen"
        MatrixPos(46).Waarde = 0
        MatrixPos(46).Max = 4

        MatrixPos(47).Achtergrond = "vlakwit"
        MatrixPos(47).Veld = "F8"
        MatrixPos(47).Kleur = "Geen"
        MatrixPos(47).Waarde = 0
        MatrixPos(47).Max = 3

        MatrixPos(48).Achtergrond = "vlakwit"
        MatrixPos(48).Veld = "G1"
        MatrixPos(48).Kleur = "Geen"
        MatrixPos(48).Waarde = 0
        MatrixPos(48).Max = 3

        MatrixPos(49).Achtergrond = "vlakzwart"
        MatrixPos(49).Veld = "G2"
        MatrixPos(49).Kleur = "Geen"
        MatrixPos(49).Waarde = 0
        MatrixPos(49).Max = 4

        MatrixPos(50).Achtergrond = "vlakwit"
        MatrixPos(50).Veld = "G3"
        MatrixPos(50).Kleur = "Geen"
        MatrixPos(50).Waarde = 0
        MatrixPos(50).Max = 4

        MatrixPos(51).Achtergrond = "vlakzwart"
        MatrixPos(51).Veld = "G4"
        MatrixPos(51).Kleur = "Geen"
        MatrixPos(51).Waarde = 0
        MatrixPos(51).Max = 4

        MatrixPos(52).Achtergrond = "vlakwit"
        MatrixPos(52).Veld = "G5"
        MatrixPos(52).Kleur = "Geen"
        MatrixPos(52).Waarde = 0
        MatrixPos(52).Max = 4

        MatrixPos(53).Achtergrond = "vlakzwart"
        MatrixPos(53).Veld = "G6"
        MatrixPos(53).Kleur = "Geen"
        MatrixPos(53).Waarde = 0
        MatrixPos(53).Max = 4

        MatrixPos(54).Achtergrond = "vlakwit"
        MatrixPos(54).Veld = "G7"
        MatrixPos(54).Kleur = "Geen"
        MatrixPos(54).Waarde = 0
        MatrixPos(54).Max = 4

        MatrixPos(55).Achtergrond = "vlakzwart"
        MatrixPos(55).Veld = "G8"
        MatrixPos(55).Kleur = "Geen"
        MatrixPos(55).Waarde = 0
        MatrixPos(55).Max = 3

        ' H1 is index 56: row 7 plus column 0 is odd, so vlakzwart; it is a corner, so Max 2.
        MatrixPos(56).Achtergrond = "vlakzwart"
        MatrixPos(56).Veld = "H1"
        MatrixPos(56).Kleur = "Geen"
        MatrixPos(56).Waarde = 0
        MatrixPos(56).Max = 2

        MatrixPos(57).Achtergrond = "vlakwit"
        MatrixPos(57).Veld = "H2"
        MatrixPos(57).Kleur = "Geen"
        MatrixPos(57).Waarde = 0
        MatrixPos(57).Max = 3

        MatrixPos(58).Achtergrond = "vlakzwart"
        MatrixPos(58).Veld = "H3"
        MatrixPos(58).Kleur = "Geen"
        MatrixPos(58).Waarde = 0
        MatrixPos(58).Max = 3

        MatrixPos(59).Achtergrond = "vlakwit"
        MatrixPos(59).Veld = "H4"
        MatrixPos(59).Kleur = "Geen"
        MatrixPos(59).Waarde = 0
        MatrixPos(59).Max = 3

        MatrixPos(60).Achtergrond = "vlakzwart"
        MatrixPos(60).Veld = "H5"
        MatrixPos(60).Kleur = "Geen"
        MatrixPos(60).Waarde = 0
        MatrixPos(60).Max = 3

        MatrixPos(61).Achtergrond = "vlakwit"
        MatrixPos(61).Veld = "H6"
        MatrixPos(61).Kleur = "Geen"
        MatrixPos(61).Waarde = 0
        MatrixPos(61).Max = 3

        MatrixPos(62).Achtergrond = "vlakzwart"
        MatrixPos(62).Veld = "H7"
        MatrixPos(62).Kleur = "Geen"
        MatrixPos(62).Waarde = 0
        MatrixPos(62).Max = 3

        ' H8 is index 63: row 7 plus column 7 is 14, which is even, so vlakwit; it is the last
        ' corner, with Max 2.
        MatrixPos(63).Achtergrond = "vlakwit"
        MatrixPos(63).Veld = "H8"
        MatrixPos(63).Kleur = "Geen"
        MatrixPos(63).Waarde = 0
        MatrixPos(63).Max = 2
    End Sub

    ''' <summary>
    ''' Resets sector iMatrix: all five counters go to 0, Velden becomes Work and SectorNummer
    ''' becomes iMatrix + 1. iMatrix must be 0 to 11, or the Kwadrant access throws
    ''' IndexOutOfRangeException. Calling it again for an index already in use clears that sector's
    ''' counts.
    ''' </summary>
    Public Sub InitKwadrantKHP(iMatrix As Long, Work As String)
        Kwadrant(iMatrix).AantalGeen = 0
        Kwadrant(iMatrix).AantalWit = 0
        Kwadrant(iMatrix).AantalZwart = 0
        Kwadrant(iMatrix).AantalXplWit = 0
        Kwadrant(iMatrix).AantalXplZwart = 0
        Kwadrant(iMatrix).Velden = Work
        Kwadrant(iMatrix).SectorNummer = iMatrix + 1
    End Sub

    ''' <summary>
    ''' Builds twelve overlapping 3 by 3 sectors in a fixed order and passes each one to
    ''' InitKwadrantKHP. Matrix starts at -1 and is raised before each call, giving indices 0 to 11.
    ''' The row bands A-C, F-H and C-E each get four digit windows (1-3, 2-4, 5-7 and 6-8), but each
    ''' band takes the windows in a different order. Sector numbers therefore depend on the exact
    ''' order of the blocks below.
    ''' </summary>
    Public Sub InitKwadrant()
        Dim Matrix As Long = -1
        Dim Current As String = ""

        ' Letter is the outer loop, so names come out row by row: A1, A2, A3, B1, B2, B3, C1, C2,
        ' C3.
        For Letter As Integer = Asc("A") To Asc("C")
            For Num As Long = 1 To 3
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        ' Drops the trailing comma, leaving "A1,A2,A3,B1,B2,B3,C1,C2,C3" for sector 1. Unlike
        ' Buren, there is no space after each comma, so code splitting these lists must use the
        ' matching separator.
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        ' Current must be emptied before each block; otherwise the new names would be appended to
        ' the previous sector's list.
        Current = ""
        For Letter As Integer = Asc("A") To Asc("C")
            For Num As Long = 2 To 4
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        For Letter As Integer = Asc("A") To Asc("C")
            ' This band takes digits 6 to 8 before 5 to 7, so index 2 covers A6 to C8 and index 3
            ' covers A5 to C7.
            For Num As Long = 6 To 8
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        For Letter As Integer = Asc("A") To Asc("C")
            For Num As Long = 5 To 7
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        ' Rows F to H start with digits 1 to 3 at index 4, then 6 to 8 at index 5 and 5 to 7 at
        ' index 6.
        For Letter As Integer = Asc("F") To Asc("H")
            For Num As Long = 1 To 3
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        For Letter As Integer = Asc("F") To Asc("H")
            For Num As Long = 6 To 8
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        For Letter As Integer = Asc("F") To Asc("H")
            For Num As Long = 5 To 7
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)
        Current = ""
        ' Index 7, F2 to H4, comes last in this band, after the 6-8 and 5-7 windows.
        For Letter As Integer = Asc("F") To Asc("H")
            For Num As Long = 2 To 4
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        ' Rows C to E share row C with the A-C sectors; rows D and E appear only in these last
        ' four sectors. Indices 8 to 11 follow the plain order 1-3, 2-4, 5-7, 6-8.
        For Letter As Integer = Asc("C") To Asc("E")
            For Num As Long = 1 To 3
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        For Letter As Integer = Asc("C") To Asc("E")
            For Num As Long = 2 To 4
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        For Letter As Integer = Asc("C") To Asc("E")
            For Num As Long = 5 To 7
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""
        ' Index 11, C6 to E8, is the last sector, and Matrix ends at 11, the upper bound of
        ' Kwadrant.
        For Letter As Integer = Asc("C") To Asc("E")
            For Num As Long = 6 To 8
                Current += Chr(Letter) + Num.ToString + ","
            Next
        Next
        Current = Left(Current, Len(Current) - 1)
        Matrix += 1

        InitKwadrantKHP(Matrix, Current)

        Current = ""

    End Sub

    ''' <summary>
    ''' Repaints each tagged square on the Xplosion form's default instance with the light or dark
    ''' tile image taken from the graphics form's vlakwit and vlakzwart picture boxes. OfType only
    ''' walks the form's own Controls collection, so PictureBoxes nested inside a container such as
    ''' a Panel are not visited. Only images change here; MatrixPos, Kwadrant and every flag and
    ''' counter keep their values.
    ''' </summary>
    Public Sub ResetBoard()
        For Each cell As PictureBox In My.Forms.Xplosion.Controls.OfType(Of PictureBox)()
            ' Len of a Nothing tag is 0, so untagged boxes are skipped, as is any box whose tag is
            ' not two characters long.
            If Len(cell.Tag) <> 2 Then Continue For
            ' The first character selects the row and the last selects the digit. A letter outside
            ' A to H, or a digit outside 1 to 8, matches no Case and leaves that box's image
            ' unchanged.
            Select Case Left(cell.Tag, 1)
                Case "A"
                    ' Row A: odd digits get the light tile and even digits the dark one, matching
                    ' the Achtergrond values of MatrixPos(0) to MatrixPos(7).
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            ' My.Forms.graphics returns that form's default instance and creates
                            ' it on first access, so the tile images are available even if the
                            ' graphics form was never shown.
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                    End Select
                ' Row B starts dark. Every second letter (B, D, F, H) inverts the pattern of A, C,
                ' E and G, which gives the checkerboard.
                Case "B"
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                    End Select
                Case "C"
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                    End Select
                ' For example, D3 gets vlakzwart here, the same background InitMatrixPos records
                ' at index 26.
                Case "D"
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                    End Select
                Case "E"
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                    End Select
                Case "F"
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                    End Select
                Case "G"
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                    End Select
                ' Row H follows the pattern of B, D and F: odd digits are dark, so H8 comes out
                ' light, as MatrixPos(63) records.
                Case "H"
                    Select Case Right(cell.Tag, 1)
                        Case "1"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "2"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "3"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "4"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "5"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "6"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                        Case "7"
                            cell.Image = My.Forms.graphics.vlakzwart.Image
                        Case "8"
                            cell.Image = My.Forms.graphics.vlakwit.Image
                    End Select
            End Select

        Next
    End Sub

End Module
