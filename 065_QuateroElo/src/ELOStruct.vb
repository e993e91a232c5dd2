''' <summary>
''' Prepares the document archive for the program: three index masks for debtor, creditor and
''' EvrovanWord documents, and a folder tree per year. NeueDLLVersion is the entry point; from the
''' last installed version it chooses which mask functions and which runs of AktStrukturAnlegen to
''' start. AktStrukturAnlegen first fills strStruct through AktStrukturInArray and then creates one
''' folder per base path and register name from AktRegisterChar. All archive work goes through
''' EloInstance.ELOObject, so the instance given to the constructor must be usable before any of
''' these calls. Each function handles its own errors: it logs them, sets a failure result and
''' resumes at its exit label instead of passing the error on.
''' </summary>
Public Class ELOStruct

    ''' <summary>
    ''' Highest version for which NeueDLLVersion still runs its last update block; it is compared as
    ''' text with the last installed version. The log message in that block repeats this number
    ''' literally, so both must be changed together.
    ''' </summary>
    Public Const STRUCT_VERSION_NUMMER As String = "14.0002"

    ''' <summary>
    ''' Mask names serve both for the lookup and as the name written to the mask. Renaming one here
    ''' makes the lookup miss the mask stored under the old name, so the new-mask branch is taken on
    ''' the next update.
    ''' </summary>
    Public Const c_strMaskNameDebitor As String = "Debitor"
    Public Const c_strMaskNameKreditor As String = "Kreditor"
    Public Const c_strMaskNameEvrovanWord As String = "EvrovanWord"
    Public Const c_strMaskNameAlleBelege As String = "Freie Eingabe"

    ''' <summary>
    ''' These numbers are not positions in strStruct: RECHNUNG is 0 while strStruct(0) holds the
    ''' Angebote path, so an enum value must not be used to index that array.
    ''' </summary>
    Public Enum AblageortDebitor
        RECHNUNG = 0
        MAHNUNG = 1
        ANGEBOT = 2
        GUTSCHRIFT = 3
        LIEFERSCHEIN = 4
        AUFTRAGSBESTÄTIGUNG = 5
        BLANKETT = 6
        MATERIALBEDARFSLISTE = 7
        KUNDENDIENSTBERICHT = 8
        ARBEITSAUFTRÄGE = 9
        ' The places of the print engine's (092) Regie and project invoices by the kind of section they
        ' bill, and of proofs of work.
        Deckblatt = 10
        Fremd_Lohn = 11
        Regielohn = 12
        Lohn_Stunden = 13
        mehrere_Auftraege = 14
        Hauptabschnitt = 15
        Bau = 16
        Leistungsnachweis = 17
    End Enum
    ''' <summary>
    ''' Also unrelated to strStruct positions: BESTELLUNG is 0 but its folder is strStruct(10), and
    ''' RECHNUNG is 1 while its folder is strStruct(13).
    ''' </summary>
    Public Enum AblageortKreditor
        BESTELLUNG = 0
        RECHNUNG = 1
        LIEFERSCHEIN = 2
        GUTSCHRIFTEN = 3
        MAHNUNG = 4
    End Enum
    ''' <summary>
    ''' Base paths below the year folder, 16 entries at 0 to 15. Each entry starts with the archive
    ''' delimiter and does not end with one, because AktStrukturAnlegen adds the delimiter before
    ''' the register name.
    ''' </summary>
    Private strStruct As String()
    ''' <summary>
    ''' Progress window of the current AktStrukturAnlegen run; a new one is created on each run, and
    ''' its blnClosed flag is polled to stop early.
    ''' </summary>
    Private objDialog As StructDialog
    Public Property EloInstance As ELO

    Public Sub New(ByVal nEloInstance As ELO)
        EloInstance = nEloInstance
    End Sub
    ''' <summary>
    ''' ReDim without Preserve drops the old contents, so each call rebuilds all 16 paths with the
    ''' delimiter the archive reports now. Returns True when all entries are set. On an error it
    ''' logs and returns False, and the entries after the failing one stay Nothing.
    ''' </summary>
    Public Function AktStrukturInArray() As Boolean

        On Error GoTo L1

        ReDim strStruct(15)
        Log.WriteInLogFile("---[AktStrukturInArray]---", Log.TypeFunction.FunctionBegin)
        'Debitoren
        strStruct(0) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Angebote"
        strStruct(1) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Auftragsbestätigungen"
        strStruct(2) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Blankett"
        strStruct(3) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Gutschriften"
        strStruct(4) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Kundendienstberichte"
        strStruct(5) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Lieferscheine"
        strStruct(6) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Mahnungen"
        strStruct(7) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Materialbedarfslisten"
        strStruct(8) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Rechnungen"
        strStruct(9) = EloInstance.ELOObject.Delimiter & "Debitoren" & EloInstance.ELOObject.Delimiter & "Arbeitsaufträge"
        'Kreditoren
        strStruct(10) = EloInstance.ELOObject.Delimiter & "Kreditoren" & EloInstance.ELOObject.Delimiter & "Bestellungen"
        strStruct(11) = EloInstance.ELOObject.Delimiter & "Kreditoren" & EloInstance.ELOObject.Delimiter & "Gutschriften"
        strStruct(12) = EloInstance.ELOObject.Delimiter & "Kreditoren" & EloInstance.ELOObject.Delimiter & "Lieferscheine"
        strStruct(13) = EloInstance.ELOObject.Delimiter & "Kreditoren" & EloInstance.ELOObject.Delimiter & "Rechnungen"
        strStruct(14) = EloInstance.ELOObject.Delimiter & "Kreditoren" & EloInstance.ELOObject.Delimiter & "Mahnungen"
        'Allgemein
        strStruct(15) = EloInstance.ELOObject.Delimiter & "Schriftverkehr" & EloInstance.ELOObject.Delimiter & c_strMaskNameEvrovanWord
        AktStrukturInArray = True

L0:     'Alle Exit-Anweisungen ausschließlich an dieser Stelle.
        Log.WriteInLogFile("---[AktStrukturInArray]---", Log.TypeFunction.FunctionEnd)
        Exit Function

L1:     AktStrukturInArray = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0
    End Function
    ''' <summary>
    ''' Creates the folder tree year, base path, register for all 16 base paths and all 30 register
    ''' names, which is 480 CreateStructure calls. Each path is shown in the progress window. The
    ''' result is True only when both loops run to the end; closing the window or an error gives
    ''' False.
    ''' </summary>
    Public Function AktStrukturAnlegen(Optional ByVal strJahr As String = "") As Boolean
        Dim intI As Integer
        Dim intK As Integer
        Dim strGanzerPfad As String

        On Error GoTo L2

        Log.WriteInLogFile("---[AktStrukturAnlegen]---", Log.TypeFunction.FunctionBegin)
        ' Run every time so that strStruct is filled before the loops read from it.
        Call AktStrukturInArray()
        ' An empty year, which is the default, is replaced by the four-digit year of the current
        ' clock time.
        If strJahr.Length <= 0 Then strJahr = Format(Now, "yyyy")
        Log.WriteInLogFile("Jahr=" & strJahr, Log.TypeFunction.Log)
        objDialog = New StructDialog
        ' Show opens the window without blocking, so the loop keeps running while the window stays
        ' open.
        objDialog.Show()

        For intI = 0 To UBound(strStruct)
            For intK = 1 To 30
                ' Example: for intI 0 and intK 2 the path is delimiter, year, delimiter,
                ' Debitoren, delimiter, Angebote, delimiter, Ä, because strStruct(0) already
                ' starts with a delimiter.
                strGanzerPfad = Me.EloInstance.ELOObject.Delimiter & strJahr & strStruct(intI) & Me.EloInstance.ELOObject.Delimiter & AktRegisterChar(intK)
                Log.WriteInLogFile("Pfad:=" & strGanzerPfad, Log.TypeFunction.Log)
                EloInstance.ELOObject.CreateStructure(strGanzerPfad, 0)
                objDialog.SetMessage(strGanzerPfad)
                ' Lets the window repaint and handle a close click; without this blnClosed could
                ' not turn True while the loop is running.
                Application.DoEvents()
                ' A closed window jumps past the True result, so the function returns False;
                ' folders created so far remain, and no further ones are made.
                If objDialog.blnClosed Then
                    GoTo L1
                End If
            Next intK
        Next intI
        AktStrukturAnlegen = True
' Reached after a normal end, after a close in the window and through Resume from the error
' handler, so the window is closed in all three cases.
L1:     objDialog.Close()
L0:     'Alle Exit-Anweisungen ausschließlich an dieser Stelle.
        Log.WriteInLogFile("---[AktStrukturAnlegen]---", Log.TypeFunction.FunctionEnd)
        Exit Function

L2:     AktStrukturAnlegen = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        ' Resumes at L1 rather than L0 so that the progress window is closed after an error as
        ' well.
        Resume L1
    End Function
    ''' <summary>
    ''' Maps the positions 1 to 29 to register letters, with Ä, Ö and Ü each placed right after A, O
    ''' and U. Position 30 gives the catch-all folder "sonstige". Examples: 2 gives "Ä", 24 gives
    ''' "Ü".
    ''' </summary>
    Public Function AktRegisterChar(ByVal intChar As Integer) As String

        On Error GoTo L1

        Select Case intChar
            Case 1
                AktRegisterChar = "A"
            Case 2
                AktRegisterChar = "Ä"
            Case 3
                AktRegisterChar = "B"
            Case 4
                AktRegisterChar = "C"
            Case 5
                AktRegisterChar = "D"
            Case 6
                AktRegisterChar = "E"
            Case 7
                AktRegisterChar = "F"
            Case 8
                AktRegisterChar = "G"
            Case 9
                AktRegisterChar = "H"
            Case 10
                AktRegisterChar = "I"
            Case 11
                AktRegisterChar = "J"
            Case 12
                AktRegisterChar = "K"
            Case 13
                AktRegisterChar = "L"
            Case 14
                AktRegisterChar = "M"
            Case 15
                AktRegisterChar = "N"
            Case 16
                AktRegisterChar = "O"
            Case 17
                AktRegisterChar = "Ö"
            Case 18
                AktRegisterChar = "P"
            Case 19
                AktRegisterChar = "Q"
            Case 20
                AktRegisterChar = "R"
            Case 21
                AktRegisterChar = "S"
            Case 22
                AktRegisterChar = "T"
            Case 23
                AktRegisterChar = "U"
            Case 24
                AktRegisterChar = "Ü"
            Case 25
                AktRegisterChar = "V"
            Case 26
                AktRegisterChar = "W"
            Case 27
                AktRegisterChar = "X"
            Case 28
                AktRegisterChar = "Y"
            Case 29
                AktRegisterChar = "Z"
            Case 30
                AktRegisterChar = "sonstige"
            ' Any value outside 1 to 30, for example 0 or 31, also gives "sonstige", so bad input
            ' ends up in the catch-all folder rather than raising an error.
            Case Else
                AktRegisterChar = "sonstige"
        End Select

L0:     'Alle Exit-Anweisungen ausschließlich an dieser Stelle.
        Exit Function

' The same catch-all name is the result after an error, so callers always get a usable folder
' name.
L1:     AktRegisterChar = "sonstige"
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0
    End Function
    ''' <summary>
    ''' Creates or updates the debtor mask with 11 free-text fields at indices 0 to 10. Each field
    ''' gets the same string as its name and key, and 0 as both minimum and maximum. Returns True
    ''' after WriteObjMask; on an error it logs and returns False.
    ''' </summary>
    Public Function AktMaskeDebitorAnlegen() As Boolean
        Dim intMaske As Integer

        On Error GoTo L1

        Log.WriteInLogFile("---[AktMaskeDebitorAnlegen]---", Log.TypeFunction.FunctionBegin)
        intMaske = EloInstance.ELOObject.LookupMaskName(c_strMaskNameDebitor)
        ' A lookup result of 0 is treated as no mask under this name, so a new mask is started.
        ' Otherwise the existing mask is read, so that writing updates it in place. MaskFlags is
        ' set to 25 only on the new-mask branch.
        If intMaske = 0 Then
            intMaske = EloInstance.ELOObject.ReadObjMask(9999)
            EloInstance.ELOObject.MaskFlags = 25
            Log.WriteInLogFile("MaskFlags=" & EloInstance.ELOObject.MaskFlags, Log.TypeFunction.Log)
        Else
            intMaske = EloInstance.ELOObject.ReadObjMask(intMaske)
        End If
        Log.WriteInLogFile("MaskID=" & intMaske, Log.TypeFunction.Log)
        ' Set after the read on both branches, so a new mask gets the same name the lookup above
        ' searches for on the next update.
        EloInstance.ELOObject.ObjMaskName = c_strMaskNameDebitor
        Log.WriteInLogFile("MaskName=" & EloInstance.ELOObject.ObjMaskName, Log.TypeFunction.Log)
        ' Indices are fixed positions in the mask; moving a key to another index changes the
        ' layout of an existing mask the next time this runs.
        EloInstance.ELOObject.SetObjAttribName(0, "PNr")
        EloInstance.ELOObject.SetObjAttribKey(0, "PNr")
        EloInstance.ELOObject.SetObjAttribMax(0, 0)
        EloInstance.ELOObject.SetObjAttribMin(0, 0)
        EloInstance.ELOObject.SetObjAttribType(0, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(1, "KdNr")
        EloInstance.ELOObject.SetObjAttribKey(1, "KdNr")
        EloInstance.ELOObject.SetObjAttribMax(1, 0)
        EloInstance.ELOObject.SetObjAttribMin(1, 0)
        EloInstance.ELOObject.SetObjAttribType(1, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(2, "KdRefNr")
        EloInstance.ELOObject.SetObjAttribKey(2, "KdRefNr")
        EloInstance.ELOObject.SetObjAttribMax(2, 0)
        EloInstance.ELOObject.SetObjAttribMin(2, 0)
        EloInstance.ELOObject.SetObjAttribType(2, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(3, "AngNr")
        EloInstance.ELOObject.SetObjAttribKey(3, "AngNr")
        EloInstance.ELOObject.SetObjAttribMax(3, 0)
        EloInstance.ELOObject.SetObjAttribMin(3, 0)
        EloInstance.ELOObject.SetObjAttribType(3, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(4, "ABNr")
        EloInstance.ELOObject.SetObjAttribKey(4, "ABNr")
        EloInstance.ELOObject.SetObjAttribMax(4, 0)
        EloInstance.ELOObject.SetObjAttribMin(4, 0)
        EloInstance.ELOObject.SetObjAttribType(4, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(5, "BlNr")
        EloInstance.ELOObject.SetObjAttribKey(5, "BlNr")
        EloInstance.ELOObject.SetObjAttribMax(5, 0)
        EloInstance.ELOObject.SetObjAttribMin(5, 0)
        EloInstance.ELOObject.SetObjAttribType(5, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(6, "GsNr")
        EloInstance.ELOObject.SetObjAttribKey(6, "GsNr")
        EloInstance.ELOObject.SetObjAttribMax(6, 0)
        EloInstance.ELOObject.SetObjAttribMin(6, 0)
        EloInstance.ELOObject.SetObjAttribType(6, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(7, "LsNr")
        EloInstance.ELOObject.SetObjAttribKey(7, "LsNr")
        EloInstance.ELOObject.SetObjAttribMax(7, 0)
        EloInstance.ELOObject.SetObjAttribMin(7, 0)
        EloInstance.ELOObject.SetObjAttribType(7, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(8, "MahnNr")
        EloInstance.ELOObject.SetObjAttribKey(8, "MahnNr")
        EloInstance.ELOObject.SetObjAttribMax(8, 0)
        EloInstance.ELOObject.SetObjAttribMin(8, 0)
        EloInstance.ELOObject.SetObjAttribType(8, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(9, "MBLNr")
        EloInstance.ELOObject.SetObjAttribKey(9, "MBLNr")
        EloInstance.ELOObject.SetObjAttribMax(9, 0)
        EloInstance.ELOObject.SetObjAttribMin(9, 0)
        EloInstance.ELOObject.SetObjAttribType(9, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(10, "RechNr")
        EloInstance.ELOObject.SetObjAttribKey(10, "RechNr")
        EloInstance.ELOObject.SetObjAttribMax(10, 0)
        EloInstance.ELOObject.SetObjAttribMin(10, 0)
        EloInstance.ELOObject.SetObjAttribType(10, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ' Stores the mask with all fields set above; ObjMaskNo, read afterwards, is logged as the
        ' number of the stored mask.
        EloInstance.ELOObject.WriteObjMask()
        Log.WriteInLogFile("MaskID=" & EloInstance.ELOObject.ObjMaskNo, Log.TypeFunction.Log)
        AktMaskeDebitorAnlegen = True

L0:     'Alle Exit-Anweisungen ausschließlich an dieser Stelle.
        Log.WriteInLogFile("---[AktMaskeDebitorAnlegen]---", Log.TypeFunction.FunctionEnd)
        Exit Function

L1:     AktMaskeDebitorAnlegen = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0
    End Function
    ''' <summary>
    ''' Same steps for the creditor mask, with 8 free-text fields at indices 0 to 7. Their keys
    ''' match the index fields held by ELOMaskeKreditor.
    ''' </summary>
    Public Function AktMaskeKreditorAnlegen() As Boolean
        Dim intMaske As Integer

        On Error GoTo L1

        Log.WriteInLogFile("---[AktMaskeKreditorAnlegen]---", Log.TypeFunction.FunctionBegin)
        ' As in the debtor mask, 0 from the lookup leads to the new-mask branch with MaskFlags 25.
        intMaske = EloInstance.ELOObject.LookupMaskName(c_strMaskNameKreditor)
        If intMaske = 0 Then
            intMaske = EloInstance.ELOObject.ReadObjMask(9999)
            EloInstance.ELOObject.MaskFlags = 25
            Log.WriteInLogFile("MaskFlags=" & EloInstance.ELOObject.MaskFlags, Log.TypeFunction.Log)
        Else
            intMaske = EloInstance.ELOObject.ReadObjMask(intMaske)
        End If
        Log.WriteInLogFile("MaskID=" & intMaske, Log.TypeFunction.Log)
        EloInstance.ELOObject.ObjMaskName = c_strMaskNameKreditor
        Log.WriteInLogFile("MaskName=" & EloInstance.ELOObject.ObjMaskName, Log.TypeFunction.Log)
        ' Indices 0 to 2 carry the same keys as in the debtor mask; from index 3 on, the creditor
        ' mask has its own set of numbers.
        EloInstance.ELOObject.SetObjAttribName(0, "PNr")
        EloInstance.ELOObject.SetObjAttribKey(0, "PNr")
        EloInstance.ELOObject.SetObjAttribMax(0, 0)
        EloInstance.ELOObject.SetObjAttribMin(0, 0)
        EloInstance.ELOObject.SetObjAttribType(0, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(1, "KdNr")
        EloInstance.ELOObject.SetObjAttribKey(1, "KdNr")
        EloInstance.ELOObject.SetObjAttribMax(1, 0)
        EloInstance.ELOObject.SetObjAttribMin(1, 0)
        EloInstance.ELOObject.SetObjAttribType(1, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(2, "KdRefNr")
        EloInstance.ELOObject.SetObjAttribKey(2, "KdRefNr")
        EloInstance.ELOObject.SetObjAttribMax(2, 0)
        EloInstance.ELOObject.SetObjAttribMin(2, 0)
        EloInstance.ELOObject.SetObjAttribType(2, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(3, "BestNr")
        EloInstance.ELOObject.SetObjAttribKey(3, "BestNr")
        EloInstance.ELOObject.SetObjAttribMax(3, 0)
        EloInstance.ELOObject.SetObjAttribMin(3, 0)
        EloInstance.ELOObject.SetObjAttribType(3, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(4, "RechNr")
        EloInstance.ELOObject.SetObjAttribKey(4, "RechNr")
        EloInstance.ELOObject.SetObjAttribMax(4, 0)
        EloInstance.ELOObject.SetObjAttribMin(4, 0)
        EloInstance.ELOObject.SetObjAttribType(4, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(5, "BelNr")
        EloInstance.ELOObject.SetObjAttribKey(5, "BelNr")
        EloInstance.ELOObject.SetObjAttribMax(5, 0)
        EloInstance.ELOObject.SetObjAttribMin(5, 0)
        EloInstance.ELOObject.SetObjAttribType(5, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(6, "LsNr")
        EloInstance.ELOObject.SetObjAttribKey(6, "LsNr")
        EloInstance.ELOObject.SetObjAttribMax(6, 0)
        EloInstance.ELOObject.SetObjAttribMin(6, 0)
        EloInstance.ELOObject.SetObjAttribType(6, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(7, "GsNr")
        EloInstance.ELOObject.SetObjAttribKey(7, "GsNr")
        EloInstance.ELOObject.SetObjAttribMax(7, 0)
        EloInstance.ELOObject.SetObjAttribMin(7, 0)
        EloInstance.ELOObject.SetObjAttribType(7, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ' Fields 8 and above are not written here, so an existing mask with more fields keeps only
        ' what this call sets at 0 to 7 as far as this code goes.
        EloInstance.ELOObject.WriteObjMask()
        Log.WriteInLogFile("MaskID=" & EloInstance.ELOObject.ObjMaskNo, Log.TypeFunction.Log)
        AktMaskeKreditorAnlegen = True

L0:     'Alle Exit-Anweisungen ausschließlich an dieser Stelle.
        Log.WriteInLogFile("---[AktMaskeKreditorAnlegen]---", Log.TypeFunction.FunctionEnd)
        Exit Function

L1:     AktMaskeKreditorAnlegen = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0
    End Function
    ''' <summary>
    ''' Same procedure for the mask "EvrovanWord", with 4 fields at indices 0 to 3. This name is also
    ''' the last folder in strStruct(15).
    ''' </summary>
    Public Function AktMaskeEvrovanWordAnlegen() As Boolean
        Dim intMaske As Integer

        On Error GoTo L1

        Log.WriteInLogFile("---[AktMaskeEvrovanWordAnlegen]---", Log.TypeFunction.FunctionBegin)
        intMaske = EloInstance.ELOObject.LookupMaskName(c_strMaskNameEvrovanWord)
        If intMaske = 0 Then
            intMaske = EloInstance.ELOObject.ReadObjMask(9999)
            EloInstance.ELOObject.MaskFlags = 25
            Log.WriteInLogFile("MaskFlags=" & EloInstance.ELOObject.MaskFlags, Log.TypeFunction.Log)
        Else
            intMaske = EloInstance.ELOObject.ReadObjMask(intMaske)
        End If
        Log.WriteInLogFile("MaskID=" & intMaske, Log.TypeFunction.Log)
        EloInstance.ELOObject.ObjMaskName = c_strMaskNameEvrovanWord
        Log.WriteInLogFile("MaskName=" & EloInstance.ELOObject.ObjMaskName, Log.TypeFunction.Log)
        ' Art comes first here and PNr moves to index 2, unlike index 0 in the debtor and creditor
        ' masks.
        EloInstance.ELOObject.SetObjAttribName(0, "Art")
        EloInstance.ELOObject.SetObjAttribKey(0, "Art")
        EloInstance.ELOObject.SetObjAttribMax(0, 0)
        EloInstance.ELOObject.SetObjAttribMin(0, 0)
        EloInstance.ELOObject.SetObjAttribType(0, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(1, "KdNr")
        EloInstance.ELOObject.SetObjAttribKey(1, "KdNr")
        EloInstance.ELOObject.SetObjAttribMax(1, 0)
        EloInstance.ELOObject.SetObjAttribMin(1, 0)
        EloInstance.ELOObject.SetObjAttribType(1, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(2, "PNr")
        EloInstance.ELOObject.SetObjAttribKey(2, "PNr")
        EloInstance.ELOObject.SetObjAttribMax(2, 0)
        EloInstance.ELOObject.SetObjAttribMin(2, 0)
        EloInstance.ELOObject.SetObjAttribType(2, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.SetObjAttribName(3, "BestNr")
        EloInstance.ELOObject.SetObjAttribKey(3, "BestNr")
        EloInstance.ELOObject.SetObjAttribMax(3, 0)
        EloInstance.ELOObject.SetObjAttribMin(3, 0)
        EloInstance.ELOObject.SetObjAttribType(3, ELOObject.TypeELO_SetObjAttribType.beliebiges_Textfeld)
        EloInstance.ELOObject.WriteObjMask()
        Log.WriteInLogFile("MaskID=" & EloInstance.ELOObject.ObjMaskNo, Log.TypeFunction.Log)
        AktMaskeEvrovanWordAnlegen = True

L0:     'Alle Exit-Anweisungen ausschließlich an dieser Stelle.
        Log.WriteInLogFile("---[AktMaskeEvrovanWordAnlegen]---", Log.TypeFunction.FunctionEnd)
        Exit Function

L1:     AktMaskeEvrovanWordAnlegen = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0
    End Function
    ''' <summary>
    ''' Runs the setup steps that the last installed version calls for and returns
    ''' strAktuelleVersion. A False result from one of the called functions does not change this
    ''' return value.
    ''' </summary>
    Public Function NeueDLLVersion(ByVal strAktuelleVersion As String, ByVal strLetzteVersion As String) As String

        On Error GoTo L1

        Log.WriteInLogFile("---[NeueDLLVersion]---", Log.TypeFunction.FunctionBegin)
        Log.WriteInLogFile("AktuelleVersion=" & strAktuelleVersion, Log.TypeFunction.Log)
        Log.WriteInLogFile("LetzteVersion=" & strLetzteVersion, Log.TypeFunction.Log)
        Select Case strLetzteVersion
            ' With "0", all three masks and the folder tree are set up once, and the version
            ' checks below are skipped.
            Case "0" 'Komplettupdate
                Log.WriteInLogFile("Komplettupdate wird ausgeführt", Log.TypeFunction.Log)
                Call AktMaskeDebitorAnlegen()
                Call AktMaskeKreditorAnlegen()
                Call AktMaskeEvrovanWordAnlegen()
                Call AktStrukturAnlegen()
            Case Else
                ' The checks add up and compare text, not numbers. For "0.9" all three blocks run,
                ' so AktStrukturAnlegen is called three times. For "1.1" the 1.0 block is skipped
                ' and the 1.2 block runs.
                If strLetzteVersion < "1.0" Then
                    Log.WriteInLogFile("Update 1.0 wird ausgeführt", Log.TypeFunction.Log)
                    Call AktMaskeDebitorAnlegen()
                    Call AktMaskeKreditorAnlegen()
                    Call AktStrukturAnlegen()
                End If

                If strLetzteVersion < "1.2" Then
                    Log.WriteInLogFile("Update 1.2 wird ausgeführt", Log.TypeFunction.Log)
                    Call AktMaskeEvrovanWordAnlegen()
                    Call AktStrukturAnlegen()
                End If

                ' Repeats every mask and folder step for any last version that sorts before
                ' STRUCT_VERSION_NUMMER as text; the log message holds a literal copy of that
                ' constant.
                If strLetzteVersion < STRUCT_VERSION_NUMMER Then
                    Log.WriteInLogFile("Update 14.0002 wird ausgeführt", Log.TypeFunction.Log)
                    Call AktMaskeDebitorAnlegen()
                    Call AktMaskeKreditorAnlegen()
                    Call AktMaskeEvrovanWordAnlegen()
                    Call AktStrukturAnlegen()
                End If
        End Select
        ' Only reached when no error was raised in this function itself; errors inside the called
        ' functions are handled there.
        NeueDLLVersion = strAktuelleVersion

L0:     'Alle Exit-Anweisungen ausschließlich an dieser Stelle.
        Log.WriteInLogFile("---[NeueDLLVersion]---", Log.TypeFunction.FunctionEnd)
        Exit Function

' The function returns a String, so on an error the Boolean False comes back as its text form.
L1:     NeueDLLVersion = False
        Log.RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume L0
    End Function
End Class
