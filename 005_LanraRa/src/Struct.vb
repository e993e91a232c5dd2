' Builds the archive's folder structure and keyword masks, and brings them up to date when a new
' library version is loaded. NeueDLLVersion is the entry point: it runs ELOOffice11Fix, then the
' mask functions and AktStrukturAnlegen, choosing which ones from the previous version string.
' AktStrukturAnlegen relies on AktStrukturInArray to fill the module-level strStruct array first.
' It then expands each entry under a year folder into 30 register subfolders named by
' AktRegisterChar. Every function writes begin and end lines to the log, sends runtime errors to
' RunErrMsg, and returns False instead of raising.
Option Explicit On

Imports System.Windows.Forms

Module Struct
    
    ''' <summary>
    ''' Mask names that the mask functions look up and then write back. EvrovanWord is also the last
    ''' folder name in strStruct(15).
    ''' </summary>
    Public Const c_strMaskNameDebitor As String = "Debitor"
    Public Const c_strMaskNameKreditor As String = "Kreditor"
    Public Const c_strMaskNameEvrovanWord As String = "EvrovanWord"
    Public Const c_strMaskNameAlleBelege As String = "Freie Eingabe"

    ''' <summary>
    ''' Relative folder paths shared between AktStrukturInArray, which fills them, and
    ''' AktStrukturAnlegen, which reads them. Each entry begins with strDel, so it can be appended
    ''' straight after the year folder.
    ''' </summary>
    Private strStruct As String()
    ''' <summary>
    ''' Progress window, created anew on each AktStrukturAnlegen call; its blnClosed flag lets the
    ''' user stop the folder loop.
    ''' </summary>
    Private objDialog As Quatero.Elo.StructDialog

    ''' <summary>
    ''' Fills strStruct with 16 fixed paths: indices 0 to 9 are Debitoren, 10 to 14 are Kreditoren
    ''' and 15 is Schriftverkehr. Returns True unless a runtime error occurs.
    ''' </summary>
    Public Function AktStrukturInArray() As Boolean
        On Error GoTo runerr
        Dim intStruct As Integer

        ' ReDim discards any earlier contents, so repeated calls give the same 16 entries. The
        ' upper bound must grow with each added path, because AktStrukturAnlegen loops up to
        ' UBound(strStruct).
        ReDim strStruct(15)

        WriteInLogFile("---[AktStrukturInArray]---", TypeFunction.FunctionBegin)

        ''Struktur Debitoren
        strStruct(0) = strDel & "Debitoren" & strDel & "Angebote"
        ' Entry 1 becomes strDel & "Debitoren" & strDel & "Auftragsbestätigungen", two levels
        ' deep. All entries follow this area-then-document-type shape.
        strStruct(1) = strDel & "Debitoren" & strDel & "Auftragsbestätigungen"
        strStruct(2) = strDel & "Debitoren" & strDel & "Blankett"
        strStruct(3) = strDel & "Debitoren" & strDel & "Gutschriften"
        strStruct(4) = strDel & "Debitoren" & strDel & "Kundendienstberichte"
        strStruct(5) = strDel & "Debitoren" & strDel & "Lieferscheine"
        strStruct(6) = strDel & "Debitoren" & strDel & "Mahnungen"
        strStruct(7) = strDel & "Debitoren" & strDel & "Materialbedarfslisten"
        strStruct(8) = strDel & "Debitoren" & strDel & "Rechnungen"
        strStruct(9) = strDel & "Debitoren" & strDel & "Arbeitsaufträge"

        ''Struktur Kreditoren
        strStruct(10) = strDel & "Kreditoren" & strDel & "Bestellungen"
        strStruct(11) = strDel & "Kreditoren" & strDel & "Gutschriften"
        strStruct(12) = strDel & "Kreditoren" & strDel & "Lieferscheine"
        strStruct(13) = strDel & "Kreditoren" & strDel & "Rechnungen"
        strStruct(14) = strDel & "Kreditoren" & strDel & "Mahnungen"

        ''Struktur EvrovanWord
        strStruct(15) = strDel & "Schriftverkehr" & strDel & Struct.c_strMaskNameEvrovanWord

        AktStrukturInArray = True

' Shared exit, so the end log line is written on both success and error.
runerrresume:
        WriteInLogFile("---[AktStrukturInArray]---", TypeFunction.FunctionEnd)
        Exit Function

' Runtime errors make the function return False. Resume then clears the error and continues at the
' shared exit.
runerr:
        AktStrukturInArray = False
        RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume runerrresume
    End Function

    ''' <summary>
    ''' Creates 16 × 30 = 480 folders, one per strStruct entry and register value. For example,
    ''' intStruct 0 with register 2 gives strDel &amp; strJahr &amp; strDel &amp; "Debitoren" &amp;
    ''' strDel &amp; "Angebote" &amp; strDel &amp; "Ä". Returns True only if the loop finishes;
    ''' closing the dialog or a runtime error leaves it False.
    ''' </summary>
    Public Function AktStrukturAnlegen(Optional ByVal strJahr As String = "") As Boolean
        On Error GoTo runerr
        Dim intStruct As Integer
        Dim intAktStrukRegister As Integer
        Dim strAktStruk As String

        WriteInLogFile("---[AktStrukturAnlegen]---", TypeFunction.FunctionBegin)

        ''strStruct als Array befüllen
        AktStrukturInArray()

        ' An empty strJahr falls back to the current year as four digits, so the folders land
        ' under that year.
        If Len(strJahr) <= 0 Then strJahr = Format(Now(), "yyyy")
        WriteInLogFile("Jahr=" & strJahr, TypeFunction.Log)

        objDialog = New Quatero.Elo.StructDialog
        ' Show is modeless, so the loop below keeps running while the window displays progress.
        objDialog.Show()

        ' Bounded by UBound so that any path added in AktStrukturInArray is picked up without
        ' changing this loop.
        For intStruct = 0 To UBound(strStruct)
            ' 30 matches the cases 1 to 30 in AktRegisterChar. A higher bound would get Nothing
            ' back, and the path would end in a bare strDel.
            For intAktStrukRegister = 1 To 30
                strAktStruk = strDel & strJahr & strStruct(intStruct) & strDel & AktRegisterChar(intAktStrukRegister)
                WriteInLogFile("Pfad:=" & strAktStruk, TypeFunction.Log)

                ' Each call is logged before it runs, so after a failure the last Pfad line in the
                ' log shows which folder was being created.
                ELO_CreateStructure(strAktStruk, 0)
                objDialog.SetMessage(strAktStruk)

                ' Lets the dialog repaint and handle the close click during this long loop.
                ' Without it, blnClosed could not change until the loop had ended.
                Application.DoEvents()

                ' Jumping to the label skips the assignment of True, so a user cancel makes the
                ' function return False.
                If objDialog.blnClosed = True Then
                    GoTo AktStrukturAnlegenORFalse
                End If

            Next
        Next
        AktStrukturAnlegen = True


' Reached on completion, on cancel and after an error, so the progress window is always closed
' before the function returns.
AktStrukturAnlegenORFalse:
        objDialog.Close()

        WriteInLogFile("---[AktStrukturAnlegen]---", TypeFunction.FunctionEnd)
        Exit Function

runerr:
        AktStrukturAnlegen = False
        RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume AktStrukturAnlegenORFalse
    End Function

    ''' <summary>
    ''' Maps 1 to 30 to register names in German alphabetical order. Each umlaut follows its base
    ''' letter (2 is "Ä", 17 is "Ö", 24 is "Ü"), and 30 is the catch-all "sonstige". Any other
    ''' number matches no case and returns Nothing without raising an error.
    ''' </summary>
    Public Function AktRegisterChar(ByVal intChar As Integer) As String
        On Error GoTo runerr

        Select Case intChar
            Case 1 : Return "A"
            Case 2 : Return "Ä"
            Case 3 : Return "B"
            Case 4 : Return "C"
            Case 5 : Return "D"
            Case 6 : Return "E"
            Case 7 : Return "F"
            Case 8 : Return "G"
            Case 9 : Return "H"
            Case 10 : Return "I"
            Case 11 : Return "J"
            Case 12 : Return "K"
            Case 13 : Return "L"
            Case 14 : Return "M"
            Case 15 : Return "N"
            Case 16 : Return "O"
            Case 17 : Return "Ö"
            Case 18 : Return "P"
            Case 19 : Return "Q"
            Case 20 : Return "R"
            Case 21 : Return "S"
            Case 22 : Return "T"
            Case 23 : Return "U"
            Case 24 : Return "Ü"
            Case 25 : Return "V"
            Case 26 : Return "W"
            Case 27 : Return "X"
            Case 28 : Return "Y"
            Case 29 : Return "Z"
            Case 30 : Return "sonstige"

        End Select

runerrresume:
        Exit Function

' Reached only on a runtime error; the register name then falls back to "sonstige".
runerr:
        AktRegisterChar = "sonstige"
        RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume runerrresume

    End Function

    ''' <summary>
    ''' Logs the mask number that objELO currently reports, waits, then logs it again.
    ''' NeueDLLVersion calls this before any mask function.
    ''' </summary>
    Public Sub ELOOffice11Fix()
        WriteInLogFile("---[ELOOffice11Fix]---", TypeFunction.FunctionBegin)

        ''bei ELO-Office 11 tritt komischerweise ein Fehler auf, der verhindert, dass die Masken korrekt erstellt werden
        ''deshalb wird jetzt blind eine Maske ausgelesen
        WriteInLogFile("MaskID=" & objELO.ObjMaskNo, TypeFunction.Log)
        ' Blocks the calling thread for 5000 ms; no window repaints during this time.
        Threading.Thread.Sleep(5000)
        WriteInLogFile("MaskID nach 5 Sekunden warten=" & objELO.ObjMaskNo, TypeFunction.Log)

        WriteInLogFile("---[ELOOffice11Fix]---", TypeFunction.FunctionEnd)
    End Sub

    ''' <summary>
    ''' Creates the Debitor mask, or updates it if it already exists. The field setters below take
    ''' no mask id, so they act on the mask loaded by ELO_ReadObjMask, and ELO_WriteObjMask must
    ''' come last to save them. Defines 11 free-text fields, 0 to 10, each with a key equal to its
    ''' name and 0 as both min and max.
    ''' </summary>
    Public Function AktMaskeDebitorAnlegen() As Boolean
        On Error GoTo runerr
        Dim intELOMask As Integer

        WriteInLogFile("---[AktMaskeDebitorAnlegen]---", TypeFunction.FunctionBegin)

        intELOMask = ELO_LookupMaskName(c_strMaskNameDebitor)
        ' A lookup result of 0 is taken to mean no mask has this name yet.
        If intELOMask = 0 Then
            intELOMask = ELO_ReadObjMask(9999)
            ' Flags are set only when the mask is new; an existing mask keeps its flags.
            ELO_MaskFlags = 25
            WriteInLogFile("MaskFlags=" & ELO_MaskFlags, TypeFunction.Log)
        Else
            intELOMask = ELO_ReadObjMask(intELOMask)
        End If

        WriteInLogFile("MaskID=" & intELOMask, TypeFunction.Log)
        ' The name is set in both branches, so a new mask gets it and an existing one keeps it.
        ELO_ObjMaskName = c_strMaskNameDebitor
        WriteInLogFile("MaskName=" & ELO_ObjMaskName, TypeFunction.Log)
        ELO_SetObjAttribName(0, "PNr")
        ELO_SetObjAttribKey(0, "PNr")
        ELO_SetObjAttribMax(0, 0)
        ELO_SetObjAttribMin(0, 0)
        ELO_SetObjAttribType(0, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(1, "KdNr")
        ELO_SetObjAttribKey(1, "KdNr")
        ELO_SetObjAttribMax(1, 0)
        ELO_SetObjAttribMin(1, 0)
        ELO_SetObjAttribType(1, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(2, "KdRefNr")
        ELO_SetObjAttribKey(2, "KdRefNr")
        ELO_SetObjAttribMax(2, 0)
        ELO_SetObjAttribMin(2, 0)
        ELO_SetObjAttribType(2, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(3, "AngNr")
        ELO_SetObjAttribKey(3, "AngNr")
        ELO_SetObjAttribMax(3, 0)
        ELO_SetObjAttribMin(3, 0)
        ELO_SetObjAttribType(3, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(4, "ABNr")
        ELO_SetObjAttribKey(4, "ABNr")
        ELO_SetObjAttribMax(4, 0)
        ELO_SetObjAttribMin(4, 0)
        ELO_SetObjAttribType(4, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(5, "BlNr")
        ELO_SetObjAttribKey(5, "BlNr")
        ELO_SetObjAttribMax(5, 0)
        ELO_SetObjAttribMin(5, 0)
        ELO_SetObjAttribType(5, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(6, "GsNr")
        ELO_SetObjAttribKey(6, "GsNr")
        ELO_SetObjAttribMax(6, 0)
        ELO_SetObjAttribMin(6, 0)
        ELO_SetObjAttribType(6, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(7, "LsNr")
        ELO_SetObjAttribKey(7, "LsNr")
        ELO_SetObjAttribMax(7, 0)
        ELO_SetObjAttribMin(7, 0)
        ELO_SetObjAttribType(7, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(8, "MahnNr")
        ELO_SetObjAttribKey(8, "MahnNr")
        ELO_SetObjAttribMax(8, 0)
        ELO_SetObjAttribMin(8, 0)
        ELO_SetObjAttribType(8, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(9, "MBLNr")
        ELO_SetObjAttribKey(9, "MBLNr")
        ELO_SetObjAttribMax(9, 0)
        ELO_SetObjAttribMin(9, 0)
        ELO_SetObjAttribType(9, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(10, "RechNr")
        ELO_SetObjAttribKey(10, "RechNr")
        ELO_SetObjAttribMax(10, 0)
        ELO_SetObjAttribMin(10, 0)
        ELO_SetObjAttribType(10, TypeELO_SetObjAttribType.beliebiges_Textfeld)

        ' Saves the name, flags and fields in one step. The following log line records the mask
        ' number reported after the write.
        ELO_WriteObjMask()
        WriteInLogFile("MaskID=" & objELO.ObjMaskNo, TypeFunction.Log)

        AktMaskeDebitorAnlegen = True

runerrresume:
        WriteInLogFile("---[AktMaskeDebitorAnlegen]---", TypeFunction.FunctionEnd)
        Exit Function

runerr:
        AktMaskeDebitorAnlegen = False
        RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume runerrresume
    End Function

    ''' <summary>
    ''' Same lookup, set and write sequence as AktMaskeDebitorAnlegen, with 8 fields, 0 to 7, in a
    ''' different order. If an existing mask has fields beyond index 7, this function leaves them
    ''' unchanged.
    ''' </summary>
    Public Function AktMaskeKreditorAnlegen() As Boolean
        On Error GoTo runerr
        Dim intELOMask As Integer

        WriteInLogFile("---[AktMaskeKreditorAnlegen]---", TypeFunction.FunctionBegin)

        intELOMask = ELO_LookupMaskName(c_strMaskNameKreditor)
        If intELOMask = 0 Then
            intELOMask = ELO_ReadObjMask(9999)
            ELO_MaskFlags = 25
            WriteInLogFile("MaskFlags=" & ELO_MaskFlags, TypeFunction.Log)
        Else
            intELOMask = ELO_ReadObjMask(intELOMask)
        End If

        WriteInLogFile("MaskID=" & intELOMask, TypeFunction.Log)
        ELO_ObjMaskName = c_strMaskNameKreditor
        WriteInLogFile("MaskName=" & ELO_ObjMaskName, TypeFunction.Log)
        ELO_SetObjAttribName(0, "PNr")
        ELO_SetObjAttribKey(0, "PNr")
        ELO_SetObjAttribMax(0, 0)
        ELO_SetObjAttribMin(0, 0)
        ELO_SetObjAttribType(0, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(1, "KdNr")
        ELO_SetObjAttribKey(1, "KdNr")
        ELO_SetObjAttribMax(1, 0)
        ELO_SetObjAttribMin(1, 0)
        ELO_SetObjAttribType(1, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(2, "KdRefNr")
        ELO_SetObjAttribKey(2, "KdRefNr")
        ELO_SetObjAttribMax(2, 0)
        ELO_SetObjAttribMin(2, 0)
        ELO_SetObjAttribType(2, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(3, "BestNr")
        ELO_SetObjAttribKey(3, "BestNr")
        ELO_SetObjAttribMax(3, 0)
        ELO_SetObjAttribMin(3, 0)
        ELO_SetObjAttribType(3, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(4, "RechNr")
        ELO_SetObjAttribKey(4, "RechNr")
        ELO_SetObjAttribMax(4, 0)
        ELO_SetObjAttribMin(4, 0)
        ELO_SetObjAttribType(4, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(5, "BelNr")
        ELO_SetObjAttribKey(5, "BelNr")
        ELO_SetObjAttribMax(5, 0)
        ELO_SetObjAttribMin(5, 0)
        ELO_SetObjAttribType(5, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(6, "LsNr")
        ELO_SetObjAttribKey(6, "LsNr")
        ELO_SetObjAttribMax(6, 0)
        ELO_SetObjAttribMin(6, 0)
        ELO_SetObjAttribType(6, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(7, "GsNr")
        ELO_SetObjAttribKey(7, "GsNr")
        ELO_SetObjAttribMax(7, 0)
        ELO_SetObjAttribMin(7, 0)
        ELO_SetObjAttribType(7, TypeELO_SetObjAttribType.beliebiges_Textfeld)

        ELO_WriteObjMask()

        WriteInLogFile("MaskID=" & objELO.ObjMaskNo, TypeFunction.Log)

        AktMaskeKreditorAnlegen = True
runerrresume:
        WriteInLogFile("---[AktMaskeKreditorAnlegen]---", TypeFunction.FunctionEnd)
        Exit Function

runerr:
        AktMaskeKreditorAnlegen = False
        RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume runerrresume

    End Function

    ''' <summary>
    ''' Same sequence again, with 4 free-text fields, 0 to 3: Art, KdNr, PNr and BestNr.
    ''' </summary>
    Public Function AktMaskeEvrovanWordAnlegen() As Boolean
        On Error GoTo runerr
        Dim intELOMask As Integer

        WriteInLogFile("---[AktMaskeEvrovanWordAnlegen]---", TypeFunction.FunctionBegin)

        intELOMask = ELO_LookupMaskName(c_strMaskNameEvrovanWord)
        If intELOMask = 0 Then
            intELOMask = ELO_ReadObjMask(9999)
            ELO_MaskFlags = 25
            WriteInLogFile("MaskFlags=" & ELO_MaskFlags, TypeFunction.Log)
        Else
            intELOMask = ELO_ReadObjMask(intELOMask)
        End If

        WriteInLogFile("MaskID=" & intELOMask, TypeFunction.Log)
        ELO_ObjMaskName = c_strMaskNameEvrovanWord
        WriteInLogFile("MaskName=" & ELO_ObjMaskName, TypeFunction.Log)
        ELO_SetObjAttribName(0, "Art")
        ELO_SetObjAttribKey(0, "Art")
        ELO_SetObjAttribMax(0, 0)
        ELO_SetObjAttribMin(0, 0)
        ELO_SetObjAttribType(0, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(1, "KdNr")
        ELO_SetObjAttribKey(1, "KdNr")
        ELO_SetObjAttribMax(1, 0)
        ELO_SetObjAttribMin(1, 0)
        ELO_SetObjAttribType(1, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(2, "PNr")
        ELO_SetObjAttribKey(2, "PNr")
        ELO_SetObjAttribMax(2, 0)
        ELO_SetObjAttribMin(2, 0)
        ELO_SetObjAttribType(2, TypeELO_SetObjAttribType.beliebiges_Textfeld)
        ELO_SetObjAttribName(3, "BestNr")
        ELO_SetObjAttribKey(3, "BestNr")
        ELO_SetObjAttribMax(3, 0)
        ELO_SetObjAttribMin(3, 0)
        ELO_SetObjAttribType(3, TypeELO_SetObjAttribType.beliebiges_Textfeld)

        ELO_WriteObjMask()
        WriteInLogFile("MaskID=" & objELO.ObjMaskNo, TypeFunction.Log)

        AktMaskeEvrovanWordAnlegen = True

runerrresume:
        WriteInLogFile("---[AktMaskeEvrovanWordAnlegen]---", TypeFunction.FunctionEnd)
        Exit Function

runerr:
        AktMaskeEvrovanWordAnlegen = False
        RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume runerrresume

    End Function

    ''Wird aufgerufen, sobald eine neu Version von EloArc geladen wird
    Public Function NeueDLLVersion(ByVal strAktuelleVersion As String, ByVal strLetzteVersion As String) As String
        ' Runs the setup steps needed for the previous version, then returns the current version
        ' string. "0" triggers the full setup: all three masks and the folder structure.
        On Error GoTo runerr

        WriteInLogFile("---[NeueDLLVersion]---", TypeFunction.FunctionBegin)

        WriteInLogFile("AktuelleVersion=" & strAktuelleVersion, TypeFunction.Log)
        WriteInLogFile("LetzteVersion=" & strLetzteVersion, TypeFunction.Log)

        ' Runs before any mask is read or written.
        ELOOffice11Fix()

        '' Alle alten Versionen bekommen Version "0" zugewiesen
        If strLetzteVersion = "0" Then
            WriteInLogFile("Komplettupdate wird ausgeführt", TypeFunction.Log)
            AktMaskeDebitorAnlegen()
            AktMaskeKreditorAnlegen()
            AktMaskeEvrovanWordAnlegen()
            AktStrukturAnlegen()

        Else

            ' "<" compares the strings character by character, not as numbers. For "0.5", both
            ' this block and the 1.2 block run, so AktStrukturAnlegen runs twice. For "1.1", only
            ' the 1.2 block runs.
            If strLetzteVersion < "1.0" Then
                '' Masken neu anlegen
                WriteInLogFile("Update 1.0 wird ausgeführt", TypeFunction.Log)

                AktMaskeDebitorAnlegen()
                AktMaskeKreditorAnlegen()
                ''"Bestellungen","Gutschriften","Lieferscheine","Rechnungen"
                AktStrukturAnlegen()
            End If

            ' For previous version "1.0", only this block runs; it adds the EvrovanWord mask and
            ' creates the folder structure again, including Schriftverkehr.
            If strLetzteVersion < "1.2" Then
                WriteInLogFile("Update 1.2 wird ausgeführt", TypeFunction.Log)
                ''Achtung der neue Kunden-/Abteilungsordner muss dann nach dem
                'Update manuell gesetzt werden!
                AktMaskeEvrovanWordAnlegen()
                AktStrukturAnlegen()
            End If
        End If

        ' Reached after the update steps in every branch, whatever the called functions returned.
        NeueDLLVersion = strAktuelleVersion

runerrresume:
        WriteInLogFile("---[NeueDLLVersion]---", TypeFunction.FunctionEnd)
        Exit Function

' A runtime error is reported through RunErrMsg, and the end log line is still written before the
' function returns.
runerr:
        NeueDLLVersion = False
        RunErrMsg(Err.Source, Err.Number, Err.Erl, Err.Description)
        Resume runerrresume

    End Function
End Module
