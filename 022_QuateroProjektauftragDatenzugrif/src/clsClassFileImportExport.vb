' Builds hierarchical ordinal numbers (OZ) for order rows from a character mask, and defines the
' base for file import and export of rows. clsOZMaske splits a mask into one digit format per
' level and offers shared helpers that insert dots at group boundaries or build many search
' spellings of a typed number. clsOZErzeugung uses those formats to keep one counter per level and
' hand out the next number for each row. Callers set the mask, start number and step widths, call
' StartOZErzeugung once, then call AddPosition for each row in order. clsBaseFileImportExport
' keeps header, data and footer row collections and leaves reading, writing and record creation to
' subclasses. Option Compare Text makes plain string comparisons here case-insensitive, including
' the WAHLFREI checks.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' Numbers rows level by level: index 0 of each array is the position level, and higher indexes are
''' heading levels up to intMaxHierarchie, in the same order as strOZTeilFormat in the base class.
''' </summary>
Public Class clsOZErzeugung
    Inherits clsOZMaske

    ''' <summary>
    ''' Per level: the step width, the current counter, the value the counter returns to when a
    ''' higher level advances, and whether the level has been numbered yet. AddPosition resets only
    ''' levels that have been numbered.
    ''' </summary>
    Private intOZSchrittweite(6) As Int16, intTeilOZ(6) As Int16, intStartWertTeilOZ(6) As Int16, blnTeilOZInitialisiert(6) As Boolean
    Private strStartOZ As String
    ''' <summary>
    ''' Row state object fed by SetKennung on every AddPosition call. Its package, ignore,
    ''' alternative and eventual flags decide whether a row gets a number.
    ''' </summary>
    Private objAVIF As New clsPositionCheck
    ''' <summary>
    ''' -1 makes StartOZErzeugung rewind every level. A value of 0 or more limits the rewind to
    ''' levels 0 up to that level.
    ''' </summary>
    Private intStartHierarchiestufe As Int16 = -1
    ''' <summary>
    ''' When set to False, rows that objAVIF flags as alternative or eventual get a blank number and
    ''' do not move any counter.
    ''' </summary>
    Private blnAlternativAuchNummerieren As Boolean = True, blnEventualAuchNummerieren As Boolean = True

    Public Property AlternativAuchNummerieren() As Boolean
        Get
            Return blnAlternativAuchNummerieren
        End Get

        Set(ByVal value As Boolean)
            blnAlternativAuchNummerieren = value
        End Set
    End Property

    Public Property EventualAuchNummerieren() As Boolean
        Get
            Return blnEventualAuchNummerieren
        End Get

        Set(ByVal value As Boolean)
            blnEventualAuchNummerieren = value
        End Set
    End Property

    ''' <summary>
    ''' Every level starts with step 1 and counter 1, so without a StartOZ the first number on each
    ''' level is 1 once StartOZErzeugung has rewound it.
    ''' </summary>
    Sub New(ByVal OZMaske As String)
        MyBase.New(OZMaske)
        Dim i As Int16

        For i = 0 To UBound(intOZSchrittweite)
            intOZSchrittweite(i) = 1
            intTeilOZ(i) = 1
        Next
    End Sub

    ''' <summary>
    ''' Must run after StartOZ and the step widths are set, and before the first AddPosition. It
    ''' subtracts one step from each counter so the first increment lands on the start value; for
    ''' example, counter 1 with step 10 becomes -9, and AddPosition then yields 1, 11, 21. The
    ''' rewound value is saved as the reset value for that level.
    ''' </summary>
    Public Sub StartOZErzeugung()
        Dim i As Int16

        If StartHierarchiestufe < 0 Then
            For i = 0 To UBound(intTeilOZ)
                intTeilOZ(i) = intTeilOZ(i) - intOZSchrittweite(i)
                intStartWertTeilOZ(i) = intTeilOZ(i)
            Next

        Else
            For i = 0 To StartHierarchiestufe
                intTeilOZ(i) = intTeilOZ(i) - intOZSchrittweite(i)
                intStartWertTeilOZ(i) = intTeilOZ(i)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the number for the next row and advances the counter of the row's level. A single
    ''' space means the row gets no number and no counter moves. An empty string results when the
    ''' level lies above intMaxHierarchie under a hierarchical mask.
    ''' </summary>
    Public Function AddPosition(ByVal ZeilenTyp As Int16, ByVal Kennung As Int32, ByVal EP As Double, ByVal Menge As Double) As String
        Dim ZeT As Int16 = evrovanProjektauftrag.ZeilentypAnpassen(ZeilenTyp)
        Dim i As Int16, s As String

        objAVIF.SetKennung(ZeilenTyp, Kennung)
        ' Rows that get no number: rows inside a package other than its first row, row types 80,
        ' 90, 100 and 120, and rows whose type, quantity and unit price are all zero.
        If (objAVIF.InPaket() And objAVIF.PaketAnfang() = False) Or ZeilenTyp = 80 Or ZeilenTyp = 90 Or
            ZeilenTyp = 100 Or ZeilenTyp = 120 Or (Menge = 0 And ZeilenTyp = 0 And EP = 0) Then Return " "
        If objAVIF.Ignorieren Then Return " "

        If (objAVIF.AktAlternativ = False Or blnAlternativAuchNummerieren) And (objAVIF.AktEventual = False Or blnEventualAuchNummerieren) Then
            ' A flat mask has no digits for heading levels. A heading instead gets its level label
            ' plus a two-digit counter, so the third entry of a level labelled Titel gives "Titel
            ' 03".
            If intMaxHierarchie = 0 And ZeT > 0 Then
                intTeilOZ(ZeT) = intTeilOZ(ZeT) + intOZSchrittweite(ZeT)
                blnTeilOZInitialisiert(ZeT) = True
                s = strHStufenBezPPP(ZeT) + " " + Format(intTeilOZ(ZeT), "00")
            Else
                intTeilOZ(ZeT) = intTeilOZ(ZeT) + intOZSchrittweite(ZeT)
                blnTeilOZInitialisiert(ZeT) = True
                s = ""
                ' Concatenates the counters from the top level down to the row's own level, each
                ' in its level's format. For example, formats 00, 00, 000 and counters 1, 2, 4
                ' give "0102004" for a position, while a heading on level 1 gives only "0102".
                For i = intMaxHierarchie To ZeT Step -1
                    s = s & Format(intTeilOZ(i), strOZTeilFormat(i))
                Next

                ' Levels below the advanced one go back to their saved start value, so numbering
                ' under a new heading starts again. Levels that were never numbered are left
                ' unchanged.
                For i = ZeT - 1 To 0 Step -1
                    If blnTeilOZInitialisiert(i) Then intTeilOZ(i) = intStartWertTeilOZ(i)
                Next
            End If
            AddPosition = s
        Else
            Return " "
        End If
    End Function

    Public Property StartOZ() As String
        Get
            Return strStartOZ
        End Get

        Set(value As String)
            Dim i As Int16, j As Int16

            strStartOZ = value
            ' Splits the start number from the left by each level's format length, top level
            ' first; for example, formats 00, 00, 000 and "0102005" set counters 1, 2, 5. Once the
            ' text runs out, the lower levels keep their counters, and Val turns non-numeric text
            ' into 0. If this is set after StartOZErzeugung, the rewind is bypassed and the first
            ' AddPosition skips the start value.
            If OZMaske <> "" And OZMaske <> "WAHLFREI" Then
                j = 1
                For i = intMaxHierarchie To 0 Step -1
                    If Mid$(strStartOZ, j, Len(strOZTeilFormat(i))) <> "" Then
                        intTeilOZ(i) = Val(Mid$(strStartOZ, j, Len(strOZTeilFormat(i))))
                        intStartWertTeilOZ(i) = intTeilOZ(i)
                        j = j + Len(strOZTeilFormat(i))
                    End If
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Maps the row type to a level index through ZeilentypAnpassen before reading or writing that
    ''' level's step width.
    ''' </summary>
    Default Public Property Hierarchie_OZSchrittweite(ByVal Hierarchiestufe As Short) As Int16
        Get
            Return intOZSchrittweite(evrovanProjektauftrag.ZeilentypAnpassen(Hierarchiestufe))
        End Get

        Set(value As Int16)
            intOZSchrittweite(evrovanProjektauftrag.ZeilentypAnpassen(Hierarchiestufe)) = value
        End Set
    End Property

    ''' <summary>
    ''' Also sets the position counter to the step value. With step 10, the rewind in
    ''' StartOZErzeugung leaves 0 and the first position becomes 10. Set this before StartOZ if the
    ''' start number should take precedence.
    ''' </summary>
    Public Property Position_OZSchrittweite() As Int16
        Get
            Return intOZSchrittweite(0)

        End Get

        Set(value As Int16)
            intOZSchrittweite(0) = value
            intTeilOZ(0) = value
        End Set
    End Property

    Public Property StartHierarchiestufe() As Int16
        Get
            Return intStartHierarchiestufe
        End Get

        Set(ByVal strWert As Int16)
            ' Negative values are stored unchanged to mean all levels. Other values are mapped to
            ' a level index.
            If strWert < 0 Then
                intStartHierarchiestufe = strWert
            Else
                intStartHierarchiestufe = evrovanProjektauftrag.ZeilentypAnpassen(strWert)
            End If
        End Set
    End Property
End Class

''' <summary>
''' Parses a numbering mask into one format per level. strOZTeilFormat(0) holds the lowest level and
''' strOZTeilFormat(intMaxHierarchie) the top level.
''' </summary>
Public Class clsOZMaske
    Friend intMaxHierarchie As Int16                        ' Angabe, wieviele Hierarchiestufen vorhanden sind
    Private strOZMaske As String                            ' Angabe, welche Hierarchiestufen vorhanden sind (__.__.___)
    Friend strOZTeilFormat(6) As String
    Friend strOZPositionIndex As String
    ''' <summary>
    ''' Level labels used for headings under a flat mask, filled by the constructor and by
    ''' SetHStufenBezPPP.
    ''' </summary>
    Friend strHStufenBezPPP(6) As String

    ''' <summary>
    ''' Replaces objSuchCol with a new collection of spellings of a typed number, with and without
    ''' dots, blanks or leading zeros, so a lookup can match however a stored number is written.
    ''' Duplicate entries are kept.
    ''' </summary>
    Public Shared Sub CreateOZSuchStrings(ByVal aSuchWert As String, ByVal OZMASKE As String, ByRef objSuchCol As Collection(Of String))
        Dim M As String, s As String, strS2 As String, strS3 As String
        Dim OZMaskezuSuchWert(6) As String, OZMaskeSuchmodifikatoren(6) As String
        Dim i As Int32, j As Int32, k As Int32, strAktTrennzeichen As String
        Dim blnTrennzeichenGefunden As Boolean, strSuchWert As String

        strSuchWert = aSuchWert
        M = strSuchWert
        For i = 1 To 6
            OZMaskezuSuchWert(i) = ""
            OZMaskeSuchmodifikatoren(i) = ""
        Next

        ' Builds one zero string per mask group, with the first group at index 1; for example,
        ' mask AABBCCC gives 00, 00, 000.
        j = 1
        strAktTrennzeichen = Left$(OZMASKE, 1)
        i = 1
        Do While i <= Len(OZMASKE)
            If strAktTrennzeichen = Mid$(OZMASKE, i, 1) Then
                OZMaskeSuchmodifikatoren(j) = OZMaskeSuchmodifikatoren(j) & "0"
                i = i + 1
            Else
                strAktTrennzeichen = Mid$(OZMASKE, i, 1)
                j = j + 1
            End If
        Loop

        ' Walks the mask again, one position past its end so the last group closes, and cuts the
        ' search value at the same boundaries. A group starting with _ is turned into zeros, both
        ' in the group value and in strSuchWert. A group starting with a dot or comma takes one
        ' character less.
        strAktTrennzeichen = Left$(OZMASKE, 1)
        k = 1 : j = 0
        For i = 1 To Len(OZMASKE) + 1
            If Mid$(OZMASKE & " ", i, 1) <> strAktTrennzeichen Then
                j = j + 1
                If Mid$(M, k, 1) = "_" Then
                    OZMaskezuSuchWert(j) = StrDup(i - k, "0")
                    strSuchWert = Left$(strSuchWert, k - 1) & StrDup(i - k, "0") & Mid$(strSuchWert, i, 20)
                Else
                    If Mid$(M, k, 1) = "." Or Mid$(M, k, 1) = "," Then
                        OZMaskezuSuchWert(j) = Mid$(M, k, (i - k) - 1)
                    Else
                        OZMaskezuSuchWert(j) = Mid$(M, k, i - k)
                    End If
                End If

                strAktTrennzeichen = Mid$(OZMASKE, i, 1)
                k = i
            End If
        Next

        objSuchCol = New Collection(Of String)
        ' From here on, a runtime error skips the failing statement, so a malformed value yields
        ' fewer entries instead of an exception.
        On Error Resume Next
        blnTrennzeichenGefunden = False : s = ""
        ' Drops dots and turns _ into blanks. After a dot, zeros are blanked until the next other
        ' character, so 1.02.3 becomes "1 23".
        For i = 1 To Len(strSuchWert)
            If blnTrennzeichenGefunden Then
                If Mid$(strSuchWert, i, 1) = "0" Then
                    s = s & " "
                ElseIf Mid$(strSuchWert, i, 1) = "_" Then
                    s = s & " "
                ElseIf Mid$(strSuchWert, i, 1) = "." Then
                    blnTrennzeichenGefunden = False
                Else
                    s = s & Mid$(strSuchWert, i, 1)
                    blnTrennzeichenGefunden = False
                End If
            Else
                If Mid$(strSuchWert, i, 1) = "." Then
                    blnTrennzeichenGefunden = True
                ElseIf Mid$(strSuchWert, i, 1) = "_" Then
                    s = s & " "
                Else
                    s = s & Mid$(strSuchWert, i, 1)
                End If
            End If
        Next
        objSuchCol.Add(s)
        objSuchCol.Add(RTrim$(s))

        If InStr(strSuchWert, ".") > 0 Or InStr(strSuchWert, ",") > 0 Then        ' Enthält der Suchstring bereits Punkte, so ist die OZ hier vorgefiltert
            ' Rebuilds dotted input part by part. Each part is formatted with its group's zero
            ' pattern into strS2 and with an @ pattern of the same length into strS3. Afterwards
            ' the trailing dot is removed from strS2, and strS3 is cut to the same length.
            s = Replace$(strSuchWert, ",", ".")
            strS2 = "" : strS3 = ""
            i = 1
            Do
                M = Quatero.Strings.UtilStrings.CutBeforeChar(s, ".")
                If M <> "" Then
                    strS2 = strS2 & Format(M, OZMaskeSuchmodifikatoren(i)) & "."
                    strS3 = strS3 & Format(M, StrDup(Len(OZMaskeSuchmodifikatoren(i)), "@")) & "."
                    i = i + 1
                End If
            Loop Until M = ""

            If Len(strS2) > 0 Then
                strS2 = Left$(strS2, Len(strS2) - 1)
                strS3 = Left$(strS3, Len(strS2))
            End If
        End If
        If strS2 <> "" Then
            objSuchCol.Add(strS2)
            objSuchCol.Add(strS3)
            strS2 = Replace(strS2, ".", "")
            objSuchCol.Add(strS2)

            ' If the undotted value is shorter than the mask, it is padded with trailing zeros. It
            ' is then also added formatted with the group pattern, using @ for 0 and dots between
            ' groups.
            If Len(OZMASKE) > Len(strS2) Then
                strS2 = strS2 & StrDup(Len(OZMASKE) - Len(strS2), "0")
                objSuchCol.Add(strS2)

                s = ""
                For i = 1 To 6
                    If OZMaskeSuchmodifikatoren(i) <> "" Then
                        s = s & OZMaskeSuchmodifikatoren(i) & "."
                    End If
                Next
                s = Left$(s, Len(s) - 1)

                strS2 = Format$(strS2, Replace$(s, "0", "@"))
                objSuchCol.Add(strS2)
            End If
        End If

        ' Reads strSuchWert in steps of the group lengths. Groups of two or more characters go
        ' through ReplaceLeadingChars into s and through a zero format into strS2; one-character
        ' groups are copied unchanged. strS3 is empty here unless the input contained dots or
        ' commas.
        s = "" : strS2 = ""
        j = 1
        For i = 1 To 6
            If Len(OZMaskeSuchmodifikatoren(i)) > 0 Then
                If Len(OZMaskeSuchmodifikatoren(i)) > 1 Then
                    s = s & UtilString.ReplaceLeadingChars(Mid$(strSuchWert, j, Len(OZMaskeSuchmodifikatoren(i))), "0", " ")
                    strS2 = strS2 & Format$(Mid$(strSuchWert, j, Len(OZMaskeSuchmodifikatoren(i))), StrDup(Len(OZMaskeSuchmodifikatoren(i)), "0"))
                Else
                    s = s & Mid$(strSuchWert, j, 1)
                    strS2 = strS2 & Mid$(strSuchWert, j, 1)
                End If
                j = j + Len(OZMaskeSuchmodifikatoren(i))
            End If
        Next
        objSuchCol.Add(s)
        objSuchCol.Add(strS2)
        objSuchCol.Add(Replace$(strS3, ".", ""))

        ' Raw variants of the value: as typed, right-trimmed, with ReplaceLeadingChars turning
        ' blanks into zeros, and with dots or commas removed.
        objSuchCol.Add(strSuchWert)
        objSuchCol.Add(RTrim$(strSuchWert))
        objSuchCol.Add(UtilString.ReplaceLeadingChars(strSuchWert, " ", "0"))
        objSuchCol.Add(RTrim$(UtilString.ReplaceLeadingChars(strSuchWert, " ", "0")))

        objSuchCol.Add(Replace$(strSuchWert, ".", ""))
        objSuchCol.Add(Replace$(strSuchWert, ",", ""))

        ' Joins the group values cut out during the second mask walk, each passed through
        ' ReplaceLeadingChars with zero and blank.
        s = ""
        For i = 1 To k
            s = s & UtilString.ReplaceLeadingChars(OZMaskezuSuchWert(i), "0", " ")
        Next
        objSuchCol.Add(s)
        objSuchCol.Add(RTrim$(s))

        On Error GoTo 0
    End Sub

    Public Sub SetHStufenBezPPP(ByVal HStufe As Int16, ByVal Bezeichnung As String)
        strHStufenBezPPP(evrovanProjektauftrag.ZeilentypAnpassen(HStufe)) = Bezeichnung
    End Sub

    ''' <summary>
    ''' Formats the number using this instance's parsed mask and level count.
    ''' </summary>
    Public Function FormatiereOZ(ByVal OZ As String, ByVal ZeilenTyp As Int32, ByVal Kennung As Int32)
        Return FormatiereOZ(OZ, strOZMaske, ZeilenTyp, Kennung, intMaxHierarchie)
    End Function

    Public Function OZMASKEWPFFormat() As String
        Return OZMASKEWPFFormat(Me.OZMaske)
    End Function

    ''' <summary>
    ''' Turns a mask into a display pattern with one # per character and a dot at each change of
    ''' character; for example, AABBCCC gives ##.##.###. WAHLFREI gives an empty pattern.
    ''' </summary>
    Public Shared Function OZMASKEWPFFormat(ByVal evrovanOZMaske As String) As String
        Dim i As Int32, s As String, t As String, z As String = ""

        If evrovanOZMaske = "WAHLFREI" Then Return ""
        t = Left$(evrovanOZMaske, 1) : s = ""

        For i = 1 To Len(evrovanOZMaske)
            If Mid$(evrovanOZMaske, i, 1) <> t And Mid$(evrovanOZMaske, i, 1) <> "" Then
                s = s & "."
                t = Mid$(evrovanOZMaske, i, 1)
            End If
            s = s & "#"
        Next

        Return s
    End Function

    ''' <summary>
    ''' Copies OZ character by character and inserts a dot wherever the mask changes character; for
    ''' example, 0102003 with mask AABBCCC gives 01.02.003. WAHLFREI returns OZ unchanged.
    ''' </summary>
    Public Shared Function FormatiereOZ(ByVal OZ As String, ByVal OZMaske As String, ByVal ZeilenTyp As Int16, ByVal Kennung As Int32, ByVal MaxHierarchie As Int32) As String
        Dim i As Int32, s As String, t As String, z As String = ""

        If OZMaske = "WAHLFREI" Then Return OZ
        ' Under a flat mask, a leading level label is split off, at most 20 following characters
        ' are formatted, and the label is put back in front of the result.
        If MaxHierarchie = 0 Then
            If InStr(OZ, "Titel ", CompareMethod.Text) = 1 Then
                z = "Titel "
            ElseIf InStr(OZ, "Los ", CompareMethod.Text) = 1 Then
                z = "Los "
            ElseIf InStr(OZ, "Abschnitt ", CompareMethod.Text) = 1 Then
                z = "Abschnitt "
            ElseIf InStr(OZ, "Hauptabs. ", CompareMethod.Text) = 1 Then
                z = "Hauptabs. "
            End If
            OZ = Mid$(OZ, Len(z) + 1, 20)
        End If
        t = Left$(OZMaske, 1) : s = ""

        For i = 1 To Len(OZMaske)
            If Mid$(OZMaske, i, 1) <> t And Mid$(OZMaske, i, 1) <> "" Then
                s = s & "."
                t = Mid$(OZMaske, i, 1)
            End If
            s = s & Mid$(OZ, i, 1)
        Next

        Return z + s
    End Function

    ''' <summary>
    ''' Requires a mask other than WAHLFREI to have been set, since only such a mask fills
    ''' strOZPositionIndex.
    ''' </summary>
    ReadOnly Property LängePositionIndex() As Int32
        Get
            Return strOZPositionIndex.Length
        End Get
    End Property

    Default ReadOnly Property LängeHStufe(ByVal Stufe As evrovanProjektauftrag.AuftragPositionsarten) As Int32
        Get
            Return strOZTeilFormat(evrovanProjektauftrag.ZeilentypAnpassen(Stufe)).Length
        End Get
    End Property

    Public Property OZMaske(ByVal MitVornullenFormatieren As Boolean) As String
        Get
            Return strOZMaske
        End Get
        Set(ByVal strPar As String)
            Dim i As Int16, s As String, t As String, Bez(6) As String, p As Int16

            strOZMaske = Trim$(strPar)
            strOZMaske = Replace(strOZMaske, "0", "")
            If strOZMaske <> "WAHLFREI" Then
                s = Left$(strOZMaske, 1) : t = "" : p = 0
                strOZPositionIndex = Microsoft.VisualBasic.Right$(strOZMaske, UtilString.CountStringInString(strOZMaske, "I"))
                strOZMaske = Left$(strOZMaske, strOZMaske.Length - strOZPositionIndex.Length)
                For i = 1 To Len(strOZMaske)
                    If Mid$(strOZMaske, i, 1) <> s Then
                        s = Mid$(strOZMaske, i, 1)
                        p = p + 1
                        If MitVornullenFormatieren Then
                            Bez(p) = "0"
                        Else
                            Bez(p) = "@"
                        End If
                    Else
                        If MitVornullenFormatieren Then
                            Bez(p) = Bez(p) & "0"
                        Else
                            Bez(p) = Bez(p) & "@"
                        End If
                    End If
                Next
                For i = 0 To UBound(strOZTeilFormat)
                    strOZTeilFormat(i) = ""
                Next

                intMaxHierarchie = p
                For i = p To 0 Step -1
                    strOZTeilFormat(p - i) = Bez(i)
                Next
            End If
        End Set

    End Property

    Public Property OZMaske() As String
        Get
            ' The plain property always uses zero placeholders.
            Return OZMaske(True)
        End Get
        Set(ByVal value As String)
            OZMaske(True) = value
        End Set
    End Property

    Public Sub New(ByVal OZMaske As String)
        Dim i As Int16
        Me.OZMaske = OZMaske
        ' Only levels 1 to 4 get labels. For i = 5, Choose has no fifth choice and returns
        ' Nothing.
        For i = 1 To 5
            strHStufenBezPPP(i) = Choose(i, "Titel", "Los", "Abschnitt", "Hauptabs.")
        Next
    End Sub
End Class

''' <summary>
''' Base for file import and export: subclasses read and write files and turn a position into
''' records kept in the header, data and footer collections.
''' </summary>
Public MustInherit Class clsBaseFileImportExport

    ''' <summary>
    ''' When False, AddDatenzeile skips a position that is already linked to a data record.
    ''' </summary>
    Private blnMehrfachEinfuegenErlaubt As Boolean

    Public MustOverride Function CreateNewInstance() As clsBaseFileImportExport
    Public MustOverride Function ReadFile(ByVal FileName As String) As Boolean
    Public MustOverride Function WriteFile(ByVal FileName As String) As Boolean
    Public MustOverride Function CreateNewElements(P As clsAuftragPosition) As clsBaseImportExportSatz()

    Property MehrfachEinfuegenErlaubt() As Boolean
        Get
            Return blnMehrfachEinfuegenErlaubt
        End Get
        Set(ByVal Wert As Boolean)
            blnMehrfachEinfuegenErlaubt = Wert
            PropertyChanged("MehrfachEinfeugenErlaubt")
        End Set
    End Property

    Protected objKopfzeilen As clsBasePositionCollection
    Protected objDatenzeilen As clsBasePositionCollection
    Protected objFusszeilen As clsBasePositionCollection

    Property Kopfzeilen As clsBasePositionCollection
        Get
            Return objKopfzeilen
        End Get
        Set(value As clsBasePositionCollection)
            objKopfzeilen = value
            PropertyChanged("Kopfzeilen")
        End Set
    End Property

    Property Datenzeilen As clsBasePositionCollection
        Get
            Return objDatenzeilen
        End Get
        Set(value As clsBasePositionCollection)
            objDatenzeilen = value
            PropertyChanged("Datenzeilen")
        End Set
    End Property

    Property Fusszeilen As clsBasePositionCollection
        Get
            Return objFusszeilen
        End Get
        Set(value As clsBasePositionCollection)
            objFusszeilen = value
            PropertyChanged("Fusszeilen")
        End Set
    End Property

    ''' <summary>
    ''' Finds the folder by deleting the file name text from the full path, so out\a.txt gives out\.
    ''' It creates the folder when asked and shows any failure in a message box. It returns whether
    ''' the folder now exists; a bare file name leaves an empty string, for which Directory.Exists
    ''' returns False.
    ''' </summary>
    Public Shared Function CheckOutputDirectory(ByVal FileName As String, ByVal AutoCreateDir As Boolean) As Boolean
        Dim s As String
        s = System.IO.Path.GetFileName(FileName)
        s = FileName.Replace(s, "")
        If Not System.IO.Directory.Exists(s) AndAlso AutoCreateDir Then
            Try
                System.IO.Directory.CreateDirectory(s)
            Catch ex As System.Exception
                MsgBox("Fehler beim Erstellen des Ausgabeverzeichnisses: " & ex.Message)
            End Try
        End If
        Return System.IO.Directory.Exists(s)
    End Function

    ''' <summary>
    ''' Collections that are Nothing count as zero.
    ''' </summary>
    Public Overridable ReadOnly Property RowCountTotal As Int32
        Get
            Dim n As Int32
            If Kopfzeilen IsNot Nothing Then n = Kopfzeilen.Count()
            If Datenzeilen IsNot Nothing Then n = n + Datenzeilen.Count()
            If Fusszeilen IsNot Nothing Then n = n + Fusszeilen.Count()
            Return n
        End Get
    End Property

    ''' <summary>
    ''' Overridable hook for subclasses; it does nothing in the base class.
    ''' </summary>
    Public Overridable Sub DatensatzExportiert(ByVal E As clsBaseImportExportSatz)

    End Sub

    ''' <summary>
    ''' Requires objDatenzeilen to be set. When duplicates are not allowed, a position already
    ''' linked to any data record through Equals is skipped. Otherwise every record from
    ''' CreateNewElements is appended, so one position can add several rows.
    ''' </summary>
    Public Overridable Sub AddDatenzeile(P As clsAuftragPosition)
        If MehrfachEinfuegenErlaubt = False Then
            For Each I As clsBaseImportExportSatz In objDatenzeilen.Items()
                If I.AuftragPosition IsNot Nothing AndAlso I.AuftragPosition.Equals(P) Then Exit Sub
            Next
        End If

        For Each X As clsBaseImportExportSatz In CreateNewElements(P)
            objDatenzeilen.Add(X)
        Next
    End Sub

    ''' <summary>
    ''' Empty hook that the property setters call with a property name. Subclasses can override it
    ''' to raise notifications.
    ''' </summary>
    Public Overridable Sub PropertyChanged(ByVal Name As String)

    End Sub
End Class
