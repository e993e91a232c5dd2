' Generates the running numbers (OZ) for project order rows and builds search variants for OZ
' values entered by a user, following a mask whose runs of equal characters define the numbered
' levels. clsOZMaske parses the mask into one zero-filled format per level: index 0 is the
' rightmost run (the position), and higher indexes move left. clsOZErzeugung adds one counter and
' step width per level on top of that. The expected order is: construct with a mask, optionally
' set step widths, StartOZ and StartHierarchiestufe, call StartOZErzeugung once, then call
' AddPosition for each row. Option Compare Text makes every = and <> string test here
' case-insensitive.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

''' <summary>
''' Holds per-level counters that AddPosition advances. The arrays are indexed like strOZTeilFormat,
''' so index 0 is the position level and intMaxHierarchie is the leftmost level.
''' </summary>
Public Class clsOZErzeugung
    Inherits clsOZMaske

    ''' <summary>
    ''' The base constructor has already parsed the mask before this loop runs. Every level starts
    ''' with step width 1 and counter 1, so a freshly built object numbers 1, 2, 3 at each level
    ''' once StartOZErzeugung has moved the counters back one step.
    ''' </summary>
    Public Sub New(ByVal OZMaske As String)
        MyBase.New(OZMaske)

        Dim intInd As Short
        For intInd = 0 To UBound(intOZSchrittweite)
            intOZSchrittweite(intInd) = 1
            intTeilOZ(intInd) = 1
        Next
    End Sub

    ''' <summary>
    ''' Amount added to a level's counter per numbered row. AddPosition adds it, and
    ''' StartOZErzeugung subtracts it once so that the first row gets the start value.
    ''' </summary>
    Private intOZSchrittweite(6) As Short ' 0 = Hierarchirstufe 1! ACHTUNG: 0 = Position, Stufe 1 = Folgepos.
    ''' <summary>
    ''' Current counter per level. AddPosition increments the entry for the row's level and formats
    ''' it into the returned OZ.
    ''' </summary>
    Private intTeilOZ(6) As Short
    ''' <summary>
    ''' Values captured by StartOZ and StartOZErzeugung. AddPosition restores lower levels to these
    ''' values whenever a higher level advances.
    ''' </summary>
    Private intStartWertTeilOZ(6) As Short
    ''' <summary>
    ''' Set once a level has produced a number. Only such levels are reset to their start value when
    ''' a higher level advances.
    ''' </summary>
    Private blnTeilOZInitialisiert(6) As Boolean
    Private strStartOZ As String
    Private objAVIF As clsPositionCheck = New clsPositionCheck() ' für Alternativ Eventual Inaktiv Freitext verarbeitung
    ''' <summary>
    ''' A negative value means StartOZErzeugung rewinds all seven levels. Otherwise it rewinds only
    ''' levels 0 up to this mapped level.
    ''' </summary>
    Private intStartHierarchiestufe As Short = -1
    ''' <summary>
    ''' When False, rows that objAVIF reports as AktAlternativ get " " instead of a number. The same
    ''' applies to the Eventual flag below.
    ''' </summary>
    Private blnAlternativAuchNummerieren As Boolean = True
    Private blnEventualAuchNummerieren As Boolean = True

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
    ''' Must run after StartOZ and the step widths are set and before the first AddPosition. It
    ''' moves each affected counter back by one step and stores that as the start value, so the
    ''' first increment yields the configured start OZ.
    ''' </summary>
    Public Sub StartOZErzeugung()
        Dim sngInd As Short

        ' rest, sämtliche Teilobjektzahlen auf den anfang des problembereichs setzen
        If (MyClass.StartHierarchiestufe < 0) Then
            ' Example with mask "AABBB" after StartOZ "02005" and steps of 1: level 1 becomes 1
            ' and level 0 becomes 4. Both values are kept as start values.
            For sngInd = 0 To UBound(intTeilOZ)
                ' bis Bereichsanfang eins vor dem Startwert zählen, darum eins von Starteingabe abziehen
                intTeilOZ(sngInd) = intTeilOZ(sngInd) - intOZSchrittweite(sngInd)
                intStartWertTeilOZ(sngInd) = intTeilOZ(sngInd)
            Next
        Else
            ' Only levels up to the start level are rewound. Counters that are 0 are left at 0 and
            ' not moved back.
            For sngInd = 0 To MyClass.StartHierarchiestufe
                ' OZ der Startstufe, ein vor dies StartOZ zählen, bei den darüberliegenden OZs ändern sich sowieso keine
                ' StartOZs die nicht dem M2000FormatEntsprechen:
                If intTeilOZ(sngInd) <> 0 Then intTeilOZ(sngInd) = intTeilOZ(sngInd) - intOZSchrittweite(sngInd)
                intStartWertTeilOZ(sngInd) = intTeilOZ(sngInd)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Returns the next OZ for a row, or " " for rows that get no number. The counter of the row's
    ''' level is advanced and the OZ is built from the counters of that level and every level to its
    ''' left. Levels to its right are then reset, so numbering restarts below a new group.
    ''' </summary>
    Public Function AddPosition(ByVal ZeilenTyp As Short, ByVal Kennung As Integer, ByVal EP As Double, ByVal Menge As Double, Optional ByVal OZFuerEingefuegtePos As Boolean = False) As String
        Dim sngInd As Short, strReturn As String, sngmsInd As Short

        'entspricht dem ALt Objekt AddPosition in altem Object OZEingabe
        ' wird in ZwReturn immer gebraucht, wenn mit StartOZbasics gearbeietet wird.

        Dim sngStufe As Short = evrovanProjektauftrag.ZeilentypAnpassen(ZeilenTyp)
        ' Registers the row with objAVIF first, so its package, alternative, eventual and
        ' Ignorieren state reflect this row before the tests below. In the following condition,
        ' And binds tighter than Or: the zero-amount case applies only when Menge, ZeilenTyp and
        ' EP are all 0. The package case applies when the row is inside a package but is not its
        ' start.
        objAVIF.SetKennung(ZeilenTyp, Kennung)

        ' F#2182 , 0 Menge F#2201, 0 Positionen werden unterdrückt, 0 Folgepos dürfen auch nummeriert werden.
        If objAVIF.InPaket = True And objAVIF.PaketAnfang = False Or _
           ZeilenTyp = evrovanProjektauftrag.AuftragPositionsarten.Folgepos Or _
           ZeilenTyp = evrovanProjektauftrag.AuftragPositionsarten.Eventualpos Or _
           ZeilenTyp = evrovanProjektauftrag.AuftragPositionsarten.Alternativpos Or _
           ZeilenTyp = evrovanProjektauftrag.AuftragPositionsarten.Positionsattribut Or _
           Menge = 0 And ZeilenTyp = 0 And EP = 0 Then Return " "

        ' es werden nur nummerriert, wenn kein Alternativ, In oder Eventual
        ' aber in den Blickpunktbestellungen sollen auch die Alterative-Positionen nummeriert werden
        If objAVIF.Ignorieren = False Then
            ' A row flagged as alternative or eventual is numbered only if the matching
            ' AuchNummerieren property is True.
            If (objAVIF.AktAlternativ = False Or blnAlternativAuchNummerieren = True) And (objAVIF.AktEventual = False Or blnEventualAuchNummerieren = True) Then
                ' Es darf nicht crumgespielt werden wegen OZ-Anzahl und dem ist hier vorgebeugt
                If intMaxHierarchie = 0 And sngStufe > 0 Then
                    ' Achtung in der Standardmodus  intMaxHirarchie = 0 bei OZ2000 Eingabe Formate
                    ' erhöhen der Teilobjektzahl entsprechend ihrer Hirarchiestufe und deren Schrittweite
                    ' also bei 5-5-3-2 maske wird bei eingabe einer Positon mit der Hirarchiestufe 3
                    ' um 5 erhöht da diese OZ Komponente an der Position 2 in ozmaste steht und bei 1-1-1-1
                    ' wird immer um eins erhaut da alle ozkomponnten in ozmaske an der ersten stelle
                    ' stehm und somit auch bei der Obejktzahlerzeugung sich immer um 1 erhöhen
                    ' aber erst die OZKomponnte und alle darunterliegenden werden hier bearbeitet 
                    ' die OZkomponnte die temporär strg z verändert werden nicht ab 
                    ' es wird somit auch eine OZ zurückgegeben
                    intTeilOZ(sngStufe) = intTeilOZ(sngStufe) + intOZSchrittweite(sngStufe)
                    ' With a single-level mask (intMaxHierarchie 0), higher-level rows are
                    ' labelled by text instead of digits. For example, level 2 with counter 3
                    ' returns "Los 03", taking the label set in the clsOZMaske constructor.
                    blnTeilOZInitialisiert(sngStufe) = True
                    strReturn = strHStufenBezPPP(sngStufe) & " " & Format(intTeilOZ(sngStufe), "00")
                    Return strReturn
                Else
                    ' in diesem Fall wird die OZKomponente (Hierarchiestufe) entsprechend und die Objekt-zahl
                    ' bei den darüberliegenden OZkomponnte wird nicht verändert
                    ' es wird eine OZ zurückgegben
                    ' z.B. ozmaske 3/2/2 soll eine neue PPP erzeugen
                    intTeilOZ(sngStufe) = intTeilOZ(sngStufe) + intOZSchrittweite(sngStufe)
                    ' Example with mask "AABBB", counters level 1 = 2 and level 0 = 4: a level 0
                    ' row raises level 0 to 5 and returns "02" & "005" = "02005". A level 1 row
                    ' raises level 1 to 3 and returns "03".
                    blnTeilOZInitialisiert(sngStufe) = True
                    strReturn = ""
                    ' Builds the string from the leftmost level down to the row's level. Each
                    ' counter is padded with zeros to the width of its mask run.
                    For sngmsInd = intMaxHierarchie To sngStufe Step -1
                        strReturn = strReturn & Format(intTeilOZ(sngmsInd), strOZTeilFormat(sngmsInd))
                    Next
                    ' oberen Hierarchiestufen zug??nge rückstellen
                    ' z.B. ozmaske 3/2/2 soll einen neue PPP erzeugen, OZ aber nur von OZKomponente 3 geändertt
                    For sngInd = sngStufe - 1 To 0 Step -1
                        ' Only levels that were already numbered go back to their start value.
                        ' Following the StartOZErzeugung example, a level 1 row yields "02", and
                        ' the next level 0 row yields "02005".
                        If blnTeilOZInitialisiert(sngInd) = True Then
                            intTeilOZ(sngInd) = intStartWertTeilOZ(sngInd)
                        End If
                    Next
                    Return strReturn
                End If
            Else
                Return " "
            End If
        Else
            Return " "
        End If
    End Function

    ''' <summary>
    ''' Setting the start OZ splits the value by the mask widths into per-level counters and start
    ''' values. StartOZErzeugung then rewinds them one step.
    ''' </summary>
    Public Property StartOZ() As String
        Get
            Return strStartOZ
        End Get
        Set(ByVal Value As String)
            Dim sngInd As Short, sngStartPos As Short, strOZPart As String

            strStartOZ = Value

            ' OZMaske here is the inherited mask with leading zeros, so an empty or WAHLFREI mask
            ' leaves all counters unchanged.
            If OZMaske = "" Then
                Exit Property
            End If
            If OZMaske = "WAHLFREI" Then
                If OZMaske.IndexOf(".") >= 0 Then
                    Dim nummern() As String = OZMaske.Split(".")
                    Dim blnIstNumerisch As Boolean = False
                    For Each nummer As String In nummern
                        If Not IsNumeric(nummer) Then
                            blnIstNumerisch = False
                            Exit For
                        End If
                    Next
                    If blnIstNumerisch Then
                        Dim StartAb As Integer = MyClass.StartHierarchiestufe
                    End If
                End If
            Else
                ' für null objektzahlen, da keiner in der OZMaske vorkommt
                sngStartPos = 1
                ' Reads from the left, one run width per level. With mask "AABBB" and value
                ' "02005", level 1 gets Val("02") = 2 and level 0 gets Val("005") = 5. If the
                ' value is shorter than the mask, the remaining levels keep their counters.
                For sngInd = intMaxHierarchie To 0 Step -1
                    strOZPart = Mid(strStartOZ, sngStartPos, Len(strOZTeilFormat(sngInd)))
                    If strOZPart <> "" Then
                        ' Val converts leading digits and yields 0 for a non-numeric part.
                        intTeilOZ(sngInd) = Val(strOZPart)
                        intStartWertTeilOZ(sngInd) = intTeilOZ(sngInd)
                        sngStartPos = sngStartPos + Len(strOZTeilFormat(sngInd))
                    End If
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' The level passed in is mapped through ZeilentypAnpassen before indexing, in the same way
    ''' AddPosition maps the row type. Callers therefore pass a row type or level, not an array
    ''' index.
    ''' </summary>
    Default Public Property Hierarchie_OZSchrittweite(ByVal Hierarchiestufe As Short) As Short
        Get
            Hierarchie_OZSchrittweite = intOZSchrittweite(evrovanProjektauftrag.ZeilentypAnpassen(Hierarchiestufe))
        End Get
        Set(ByVal Value As Short)
            intOZSchrittweite(evrovanProjektauftrag.ZeilentypAnpassen(Hierarchiestufe)) = Value
        End Set
    End Property
    Public Property Position_OZSchrittweite() As Short
        Get
            Position_OZSchrittweite = intOZSchrittweite(0)
        End Get
        Set(ByVal Value As Short)
            intOZSchrittweite(0) = Value
            ' A position counter still at 0 is moved to the step value, so StartOZErzeugung can
            ' rewind it to 0 and the first position receives the step value.
            If intTeilOZ(0) = 0 Then intTeilOZ(0) = Value
        End Set
    End Property

    Public Property StartHierarchiestufe() As Short
        Get
            Return intStartHierarchiestufe
        End Get
        Set(ByVal value As Short)
            ' Negative values are stored unchanged as the "all levels" marker. Other values are
            ' mapped through ZeilentypAnpassen.
            If value < 0 Then
                intStartHierarchiestufe = value
            Else
                intStartHierarchiestufe = evrovanProjektauftrag.ZeilentypAnpassen(value)
            End If
        End Set
    End Property

End Class

''' <summary>
''' Parses an OZ mask into per-level formats and offers shared helpers that format or search OZ
''' strings against such a mask.
''' </summary>
Public Class clsOZMaske
    ''' <summary>
    ''' Equals the number of mask runs minus one. A mask with one run gives 0, which switches
    ''' AddPosition and FormatiereOZ to text-labelled levels.
    ''' </summary>
    Protected intMaxHierarchie As Short ' Zahl der Hierarchistufen ohne Position
    Private strOZMaske As String
    ''' <summary>
    ''' Filled by the OZMaske setter in reverse run order: index 0 holds the format of the rightmost
    ''' run and the highest index holds the leftmost run.
    ''' </summary>
    Protected strOZTeilFormat(6) As String ' 0 = die Hierarchie Stufe 1 = Auftrag, 2 = Gruppe 2 , 3 = Gruppe 3, 4 = Gruppe 4, 5 = PPP, 6 = Position
    ''' <summary>
    ''' The trailing "I" characters split off the mask. They are not counted as a level.
    ''' </summary>
    Protected strOZPositionIndex As String
    ''' <summary>
    ''' Level labels used by AddPosition for single-level masks. The constructor fills indexes 1 to
    ''' 5.
    ''' </summary>
    Protected strHStufenBezPPP(6) As String

    ''' <summary>
    ''' Replaces objSuchCol with a new collection of many spellings of aSuchWert: with and without
    ''' dots, commas, leading zeros, blanks or trailing blanks. A lookup can then compare against
    ''' each variant. Entries may repeat. Errors after the collection is created are skipped, so
    ''' some variants can be missing.
    ''' </summary>
    Public Shared Sub CreateOZSuchStrings(ByVal aSuchWert As String, ByVal OZMASKE As String, ByRef objSuchCol As Collection(Of String))
        ' Erzeugung ein mehr oder weninger grosser Gruppe von SuchString
        Const PUNKT As String = "."
        Dim strPPPSucheFormatiert As String = ""
        Dim strPPPSucheFormatiert_ohne_Punkt As String = ""
        Dim strStartOZSuch As String = ""
        Dim intIndTeilOZ As Integer, intTeilLaenge As Integer, sngIndPP As Integer
        Dim strBloockKennung As String
        Dim strMitNullenFormat(6) As String ' 0 = die Hierarchirstufe 1 = Auftrag, 2 = Gruppe 2 , 3 = Gruppe 3, 4 = Gruppe 4, 5 = PPP, 6 = Position
        Dim strStartOZOriginal As String = aSuchWert
        Dim strStartOZSuchMitPunkt As String
        Dim strStartOZSuchMitNullenVormTrenner(6) As String, strStartOZSuchHierMitNullenVormTrenner(6) As String
        Dim strkeineNullenFormatSuchZeichen As String

        strStartOZSuchMitPunkt = strStartOZOriginal
        intTeilLaenge = 1
        For intIndTeilOZ = 1 To 6
            strStartOZSuchMitNullenVormTrenner(intIndTeilOZ) = ""
            strStartOZSuchHierMitNullenVormTrenner(intIndTeilOZ) = ""
        Next

        ' Builds one zero string per mask run, 1-based from the left. Mask "AABBB" gives (1) =
        ' "00" and (2) = "000".
        sngIndPP = 1
        strkeineNullenFormatSuchZeichen = Mid(OZMASKE, 1, 1)
        For intIndTeilOZ = 1 To Len(OZMASKE)
            If strkeineNullenFormatSuchZeichen = Mid(OZMASKE, intIndTeilOZ, 1) Then
                strStartOZSuchHierMitNullenVormTrenner(sngIndPP) = strStartOZSuchHierMitNullenVormTrenner(sngIndPP) & "0"
            Else
                strkeineNullenFormatSuchZeichen = Mid(OZMASKE, intIndTeilOZ, 1)
                sngIndPP = sngIndPP + 1
                ' Decrementing the loop counter makes the next pass read the same character again,
                ' so the first character of a new run is counted in that run.
                intIndTeilOZ = intIndTeilOZ - 1
            End If
        Next

        strkeineNullenFormatSuchZeichen = Mid(OZMASKE, 1, 1)
        intTeilLaenge = 1
        sngIndPP = 0
        ' A blank is appended to the mask so the final run is also closed and stored. Each run
        ' boundary takes the matching slice of the search value.
        For intIndTeilOZ = 1 To Len(OZMASKE) + 1
            If Mid(OZMASKE & " ", intIndTeilOZ, 1) <> strkeineNullenFormatSuchZeichen Then
                sngIndPP = sngIndPP + 1
                ' A run whose slice starts with "_" is treated as all zeros, both in the per-run
                ' slice and in the working copy strStartOZOriginal.
                If Mid(strStartOZSuchMitPunkt, intTeilLaenge, 1) = "_" Then
                    strStartOZSuchMitNullenVormTrenner(sngIndPP) = StrDup(intIndTeilOZ - intTeilLaenge, "0")
                    strStartOZOriginal = Left(strStartOZOriginal, intTeilLaenge - 1) & StrDup(intIndTeilOZ - intTeilLaenge, "0") & Mid(strStartOZOriginal, intIndTeilOZ, 20)
                Else
                    ' If the slice starts with a dot or comma, one character fewer than the run
                    ' width is taken.
                    If Mid(strStartOZSuchMitPunkt, intTeilLaenge, 1) = PUNKT Or Mid(strStartOZSuchMitPunkt, intTeilLaenge, 1) = "," Then
                        strStartOZSuchMitNullenVormTrenner(sngIndPP) = Mid(strStartOZSuchMitPunkt, intTeilLaenge, intIndTeilOZ - intTeilLaenge - 1)
                    Else
                        strStartOZSuchMitNullenVormTrenner(sngIndPP) = Mid(strStartOZSuchMitPunkt, intTeilLaenge, intIndTeilOZ - intTeilLaenge)
                    End If
                End If
                strkeineNullenFormatSuchZeichen = Mid(OZMASKE, intIndTeilOZ, 1)
                intTeilLaenge = intIndTeilOZ
            End If
        Next

        ' Created before On Error Resume Next, so the caller always receives a collection, even if
        ' a later step fails.
        objSuchCol = New Collection(Of String)
        On Error Resume Next
        ' Formating to OZ2000Format Leading Points are removed
        Dim blnFoundPoint As Boolean = False ' nachfolgende Punkt im OZStart weren weggelasse
        ' Produces a blank-filled form: "_" becomes a blank, dots are dropped, and zeros right
        ' after a dot become blanks until the next other character. "1.02" becomes "1 2".
        strStartOZSuch = ""
        For intIndTeilOZ = 1 To Len(strStartOZOriginal)
            If blnFoundPoint Then
                If Mid(strStartOZOriginal, intIndTeilOZ, 1) = "0" Then
                    strStartOZSuch = strStartOZSuch & " "
                Else
                    If Mid(strStartOZOriginal, intIndTeilOZ, 1) = "_" Then
                        strStartOZSuch = strStartOZSuch & " "
                    Else
                        If Mid(strStartOZOriginal, intIndTeilOZ, 1) <> "." Then
                            strStartOZSuch = strStartOZSuch & Mid(strStartOZOriginal, intIndTeilOZ, 1)
                            blnFoundPoint = False
                        Else
                            blnFoundPoint = False
                        End If
                    End If
                End If
            Else
                If Mid(strStartOZOriginal, intIndTeilOZ, 1) = "." Then
                    blnFoundPoint = True
                Else
                    If Mid(strStartOZOriginal, intIndTeilOZ, 1) = "_" Then
                        strStartOZSuch = strStartOZSuch & " "
                    Else
                        strStartOZSuch = strStartOZSuch & Mid(strStartOZOriginal, intIndTeilOZ, 1)
                    End If
                End If
            End If
        Next
        objSuchCol.Add(strStartOZSuch)
        objSuchCol.Add(RTrim(strStartOZSuch))

        ' diverse Formate von SUchStrings und Collsctionmitglieder hinzufügen
        If InStr(strStartOZOriginal, PUNKT, CompareMethod.Text) > 0 Or _
           InStr(strStartOZOriginal, ",", CompareMethod.Text) > 0 Then

            ' Commas count as dots. Each block from UtilString.CutBeforeChar is zero-padded to its
            ' run width (Format with "00") and also right-aligned with blanks (Format with "@@").
            ' The blocks are joined with dots.
            strStartOZSuch = Replace(strStartOZOriginal, ",", ".")
            strPPPSucheFormatiert = ""
            strPPPSucheFormatiert_ohne_Punkt = ""
            sngIndPP = 1

            Do
                strBloockKennung = UtilString.CutBeforeChar(strStartOZSuch, PUNKT, "l")
                If strBloockKennung <> "" Then
                    strPPPSucheFormatiert = strPPPSucheFormatiert & Format(strBloockKennung, strStartOZSuchHierMitNullenVormTrenner(sngIndPP)) & PUNKT
                    strPPPSucheFormatiert_ohne_Punkt = strPPPSucheFormatiert_ohne_Punkt & Format(strBloockKennung, StrDup(Len(strStartOZSuchHierMitNullenVormTrenner(sngIndPP)), "@")) & PUNKT
                    sngIndPP = sngIndPP + 1
                End If
            Loop While strBloockKennung <> ""
            ' Removes the final trailing dot added after the last block.
            If Len(strPPPSucheFormatiert) > 0 Then
                strPPPSucheFormatiert = Left(strPPPSucheFormatiert, Len(strPPPSucheFormatiert) - 1)
                strPPPSucheFormatiert_ohne_Punkt = Left(strPPPSucheFormatiert_ohne_Punkt, Len(strPPPSucheFormatiert))
            End If
        End If

        If strPPPSucheFormatiert <> "" Then
            objSuchCol.Add(strPPPSucheFormatiert)
            objSuchCol.Add(strPPPSucheFormatiert_ohne_Punkt)
            strPPPSucheFormatiert = Replace(strPPPSucheFormatiert, ".", "")
            objSuchCol.Add(strPPPSucheFormatiert)
            ' If the undotted value is shorter than the mask, it is padded with zeros to the mask
            ' length. That padded value is also added with blanks per run and dots between runs,
            ' using an "@" pattern built from the zero strings.
            If Len(OZMASKE) > Len(strPPPSucheFormatiert) Then
                ' OZExport Bsp1.1.....
                strPPPSucheFormatiert = strPPPSucheFormatiert & StrDup(Len(OZMASKE) - Len(strPPPSucheFormatiert), "0")
                objSuchCol.Add(strPPPSucheFormatiert)
                ' nullen Ozbauen und Formatieren
                strStartOZSuch = ""
                For sngIndPP = 1 To 6
                    If strStartOZSuchHierMitNullenVormTrenner(sngIndPP) <> "" Then
                        strStartOZSuch = strStartOZSuch & strStartOZSuchHierMitNullenVormTrenner(sngIndPP) & "."
                    End If
                Next
                strStartOZSuch = Left(strStartOZSuch, Len(strStartOZSuch) - 1)
                strPPPSucheFormatiert = Format(strPPPSucheFormatiert, Replace(strStartOZSuch, "0", "@"))
                objSuchCol.Add(strPPPSucheFormatiert)
            End If
        End If

        ' Cuts the working copy into runs by the run widths. Runs wider than one character are
        ' added once with leading zeros blanked and once zero-padded.
        strMitNullenFormat = strStartOZSuchHierMitNullenVormTrenner
        strStartOZSuch = ""
        strPPPSucheFormatiert = ""

        intIndTeilOZ = 1
        For sngIndPP = 1 To 6
            If Len(strMitNullenFormat(sngIndPP)) > 0 Then
                If Len(strMitNullenFormat(sngIndPP)) > 1 Then
                    strStartOZSuch = strStartOZSuch & UtilString.ReplaceLeadingChars(Mid(strStartOZOriginal, intIndTeilOZ, Len(strMitNullenFormat(sngIndPP))), "0", " ")
                    strPPPSucheFormatiert = strPPPSucheFormatiert & Format(Mid(strStartOZOriginal, intIndTeilOZ, Len(strMitNullenFormat(sngIndPP))), StrDup(Len(strMitNullenFormat(sngIndPP)), "0"))
                Else
                    strStartOZSuch = strStartOZSuch & Mid(strStartOZOriginal, intIndTeilOZ, 1)
                    strPPPSucheFormatiert = strPPPSucheFormatiert & Mid(strStartOZOriginal, intIndTeilOZ, 1)
                End If
                intIndTeilOZ = intIndTeilOZ + Len(strMitNullenFormat(sngIndPP))
            End If
        Next
        objSuchCol.Add(strStartOZSuch)
        objSuchCol.Add(strPPPSucheFormatiert)
        objSuchCol.Add(Replace(strPPPSucheFormatiert_ohne_Punkt, ".", ""))
        ' Adds the working copy itself, its trimmed form, a form with leading blanks turned into
        ' zeros, and forms without dots or commas.
        objSuchCol.Add(strStartOZOriginal)
        objSuchCol.Add(RTrim(strStartOZOriginal))
        objSuchCol.Add(UtilString.ReplaceLeadingChars(strStartOZOriginal, " ", "0"))
        objSuchCol.Add(RTrim(UtilString.ReplaceLeadingChars(strStartOZOriginal, " ", "0")))
        objSuchCol.Add(Replace(strStartOZOriginal, ".", ""))
        objSuchCol.Add(Replace(strStartOZOriginal, ",", ""))

        ' Joins the per-run slices from the boundary scan with leading zeros blanked. sngIndPP
        ' here is the value the preceding For loop left behind.
        strStartOZSuch = ""
        For intIndTeilOZ = 1 To sngIndPP
            strStartOZSuch = strStartOZSuch & UtilString.ReplaceLeadingChars(strStartOZSuchMitNullenVormTrenner(intIndTeilOZ), "0", " ")
        Next

        objSuchCol.Add(strStartOZSuch)
        objSuchCol.Add(RTrim(strStartOZSuch))

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Stores a label for a level after mapping it through ZeilentypAnpassen, replacing the
    ''' constructor default.
    ''' </summary>
    Public Sub SetHStufenBezPPP(ByVal HStufe As Short, ByVal Bezeichnung As String)
        strHStufenBezPPP(evrovanProjektauftrag.ZeilentypAnpassen(HStufe)) = Bezeichnung
    End Sub
    ''' <summary>
    ''' Formats with this instance's parsed mask and level count. See the shared overload for how
    ''' dots are placed.
    ''' </summary>
    Public Function FormatiereOZ(ByVal OZ As String, ByVal ZeilenTyp As Integer, ByVal Kennung As Integer)
        ' Formatiert eine nicht formatierte Base Objektzahl in eine OZKomponentenrichtige Objektzahl mit den Trennen
        Return FormatiereOZ(OZ, strOZMaske, ZeilenTyp, Kennung, intMaxHierarchie)
    End Function


    ''' <summary>
    ''' Uses the mask with leading zeros, that is, the cleaned mask without trailing "I" characters.
    ''' </summary>
    Public Function OZMASKEWPFFormat() As String
        Return OZMASKEWPFFormat(OZMaske)
    End Function
    ''' <summary>
    ''' Turns a mask into a display pattern with one "#" per mask character and a dot at each run
    ''' change. "AABBB" gives "##.###" and WAHLFREI gives "".
    ''' </summary>
    Public Shared Function OZMASKEWPFFormat(ByVal evrovanOZMaske As String) As String
        Const strOZPunktTrenner As String = "." ' Replace die sykakonstanten umstellen

        Dim sngInd As Integer
        Dim strsngIndVorherigeZeichen As String
        Dim strReturn As String = ""

        If evrovanOZMaske = "WAHLFREI" Then Return ""

        strsngIndVorherigeZeichen = Left(evrovanOZMaske, 1)
        strReturn = ""

        For sngInd = 1 To Len(evrovanOZMaske)
            If Mid(evrovanOZMaske, sngInd, 1) <> strsngIndVorherigeZeichen And Mid(evrovanOZMaske, sngInd, 1) <> "" Then
                strReturn = strReturn & strOZPunktTrenner
                strsngIndVorherigeZeichen = Mid(evrovanOZMaske, sngInd, 1)
            End If
            strReturn = strReturn & "#"
        Next

        Return strReturn

    End Function

    ''' <summary>
    ''' Inserts a dot into OZ wherever the mask character changes and copies OZ character by
    ''' character. Mask "AABBB" and OZ "01002" give "01.002". A shorter OZ still receives the
    ''' separators, so "01" gives "01.".
    ''' </summary>
    Public Shared Function FormatiereOZ(ByVal OZ As String, ByVal OZMaske As String, ByVal ZeilenTyp As Short, ByVal Kennung As Integer, ByVal MaxHierarchie As Integer) As String
        ' Formatiert eine nicht formatierte Base Objektzahl in eine OZKomponentenrichtige Objektzahl mit den Trennen

        Const strOZPunktTrenner As String = "." ' Replace die sykakonstanten umstellen

        Dim sngInd As Integer
        Dim strsngIndVorherigeZeichen As String
        Dim strReturn As String = ""
        Dim strSonderFormat As String = ""

        ' A WAHLFREI mask has no run structure, so OZ is returned unchanged.
        If OZMaske = "WAHLFREI" Then Return OZ

        ' Single-level masks produce labelled OZs such as "Los 03". The label is removed before
        ' formatting and put back in front of the result. At most 20 characters after the label
        ' are kept.
        If MaxHierarchie = 0 Then
            If InStr(OZ, "Titel ", CompareMethod.Text) = 1 Then
                strSonderFormat = "Titel "
            Else
                If InStr(OZ, "Los ", CompareMethod.Text) = 1 Then
                    strSonderFormat = "Los "
                Else
                    If InStr(OZ, "Abschnitt ", CompareMethod.Text) = 1 Then
                        strSonderFormat = "Abschnitt "
                    Else
                        If InStr(OZ, "Hauptabs. ", CompareMethod.Text) = 1 Then
                            strSonderFormat = "Hauptabs. "
                        End If
                    End If
                End If
            End If
            OZ = Mid(OZ, Len(strSonderFormat) + 1, 20)
        End If
        strsngIndVorherigeZeichen = Left(OZMaske, 1)
        strReturn = ""

        For sngInd = 1 To Len(OZMaske)
            If Mid(OZMaske, sngInd, 1) <> strsngIndVorherigeZeichen And Mid(OZMaske, sngInd, 1) <> "" Then
                strReturn = strReturn & strOZPunktTrenner
                strsngIndVorherigeZeichen = Mid(OZMaske, sngInd, 1)
            End If
            strReturn = strReturn & Mid(OZ, sngInd, 1)
        Next

        Return strSonderFormat & strReturn

    End Function


    ''' <summary>
    ''' Number of trailing "I" characters split off when the mask was set.
    ''' </summary>
    Public ReadOnly Property LängePositionIndex() As Integer
        Get
            Return strOZPositionIndex.Length
        End Get
    End Property

    ''' <summary>
    ''' Width of the mask run for the given row type, after mapping it through ZeilentypAnpassen.
    ''' </summary>
    Default Public ReadOnly Property LängeHStufe(ByVal Stufe As evrovanProjektauftrag.AuftragPositionsarten) As Integer
        Get
            Return strOZTeilFormat(evrovanProjektauftrag.ZeilentypAnpassen(Stufe)).Length
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the cleaned mask. The setter trims the value, removes every "0", splits
    ''' off trailing "I" characters, and rebuilds strOZTeilFormat and intMaxHierarchie. With
    ''' MitVornullenFormatieren the formats use "0" (zero-padded); otherwise they use "@"
    ''' (blank-padded).
    ''' </summary>
    Public Property OZMaske(ByVal MitVornullenFormatieren As Boolean) As String

        Get
            OZMaske = strOZMaske
        End Get

        Set(ByVal Value As String)
            ' intern gibt es immer nur Vornullen Format, der Passive Text für Folge, interne und externe Formate wird hier anges gesetzt.
            ' für nullendatenerzeugung dürfen nur die Grossen "V" für Nullenformat "_" und eben Neu Reul verwerendet werden, damit es keine Konflikte mit der Eingabeoz gibt
            ' intern gibt es immer nur Vornullen Format
            Dim sngInd As Short, strVorherigeZeichen As String, strFormatVorlage As String
            Dim intIndexEndZeichen As Short
            Dim strIndexOZArray(6) As String ' 0 = die Hierarchirstufe 1 = Auftrag, 2 = Gruppe 2 , 3 = Gruppe 3, 4 = Gruppe 4, 5 = PPP, 6 = Position

            ' A WAHLFREI mask is stored but leaves the level formats and intMaxHierarchie as they
            ' were.
            strOZMaske = Trim(Value)
            strOZMaske = Replace(strOZMaske, "0", "")

            If strOZMaske = "WAHLFREI" Then Exit Property

            ' Für die alte Eingabe OZMaske müssen "_" " und die 0 weg gesäubert werden
            strVorherigeZeichen = Left(strOZMaske, 1)
            strFormatVorlage = ""
            intIndexEndZeichen = 0

            ' Zusätzliche Char Endzeichen und Positionsfach werden erst mal getrennt. 
            strOZPositionIndex = Right(strOZMaske, UtilString.CountStringInString(strOZMaske, "I"))
            ' The "I" suffix is measured by the count of "I" in the mask, so it is removed only as
            ' trailing characters.
            strOZMaske = Left(strOZMaske, strOZMaske.Length - strOZPositionIndex.Length)

            ' Runs of equal characters become format strings in left-to-right order. "AABBBCCCC"
            ' gives "00", "000", "0000".
            For sngInd = 1 To Len(strOZMaske)
                If Mid(strOZMaske, sngInd, 1) <> strVorherigeZeichen Then
                    strVorherigeZeichen = Mid(strOZMaske, sngInd, 1)
                    intIndexEndZeichen = intIndexEndZeichen + 1
                    If MitVornullenFormatieren = True Then
                        strIndexOZArray(intIndexEndZeichen) = "0"
                    Else
                        strIndexOZArray(intIndexEndZeichen) = "@"
                    End If
                Else
                    If MitVornullenFormatieren = True Then
                        strIndexOZArray(intIndexEndZeichen) = strIndexOZArray(intIndexEndZeichen) & "0"
                    Else
                        strIndexOZArray(intIndexEndZeichen) = strIndexOZArray(intIndexEndZeichen) & "@"
                    End If
                End If
            Next
            ' Enspricht der Anz. Der Objektkomponenten in der OZMaske
            For sngInd = 0 To UBound(strOZTeilFormat)
                ' All seven slots are cleared first, so levels beyond the new mask never keep the
                ' formats of a previous mask.
                strOZTeilFormat(sngInd) = ""
            Next

            intMaxHierarchie = intIndexEndZeichen
            ' The run order is reversed. For "AABBBCCCC", index 0 gets "0000", 1 gets "000", 2
            ' gets "00", and intMaxHierarchie is 2.
            For sngInd = intIndexEndZeichen To 0 Step -1
                strOZTeilFormat(intIndexEndZeichen - sngInd) = strIndexOZArray(sngInd)
            Next

        End Set
    End Property
    Public Property OZMaske() As String
        Get
            ' Internally, formats always use leading zeros.
            Return OZMaske(True) ' Intern wird alles immer mit führender Null gemacht
        End Get

        Set(ByVal Value As String)
            Me.OZMaske(True) = Value
        End Set
    End Property

    ''' <summary>
    ''' The mask is parsed before any level is used, so derived constructors can rely on
    ''' strOZTeilFormat and intMaxHierarchie.
    ''' </summary>
    Public Sub New(ByVal OZMaske As String)
        Dim sngInd As Short

        ' Initialisiert sich
        Me.OZMaske = OZMaske

        ' Choose returns Nothing when the index exceeds its four choices, so index 5 is set to
        ' Nothing. Index 0 and 6 are not set here.
        For sngInd = 1 To 5
            ' sonst Menüeintrag von word entnehmen.
            strHStufenBezPPP(sngInd) = Choose(sngInd, "Titel", "Los", "Abschnitt", "Hauptabs.")
        Next
    End Sub


End Class
