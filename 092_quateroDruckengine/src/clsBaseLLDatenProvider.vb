' Supplies the data and settings for one print job run through the List & Label library, together
' with overridable hooks that derived providers change for archiving, ZUGFeRD, e-mail, fax and PDF
' output. The constructors copy a header DataSet (KopfDaten) and a detail DataSet (DetailDaten)
' and create DesignData for the form and template numbers. Two cursors, intCurLineKopf and
' intCurLineDetails, start at -1 and are moved by StartAusgabe, NextKopfsatz and NextDetailsatz.
' DruckVariablenDefinieren and DruckfelderDefinieren read the rows at those cursors and push them
' to a receiver, and GetLLDataSource joins both tables through a constant ParentID relation.
' Assigning the LL property registers the custom designer functions, whose Evaluate handlers query
' the database, and assigning Nothing removes them again.
Option Compare Text
Option Explicit On
Imports quatero.Druckengine.Interfaces.Datentypen
Imports combit.ListLabel25.DesignerExtensions
Imports Quatero.Basis.Datenbank
Imports Quatero.Docbox
Imports Quatero.Docbox.Allgemein
Imports Quatero.Basis
Imports Quatero.Dokumente.Daten.clsDokumenteStrukturDB
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Elo
Imports quatero.DebugOutput
Imports combit.ListLabel25

Public Class clsBaseLLDatenProvider

    ''' <summary>
    ''' Three-state flag: 2 means nothing has been assigned yet, so the getter falls back to the
    ''' form-number rule; the setter stores 1 or 0, and from then on the explicit choice wins over
    ''' the rule, even if FormNummer changes later.
    ''' </summary>
    Dim bytUnterstuetztArchivierung As Byte = 2

    ''' <summary>
    ''' The base implementation always returns 1; derived providers can override it.
    ''' </summary>
    Public Overridable Function DruckausgabeArtWählen() As Integer
        Return 1
    End Function

    ''' <summary>
    ''' The listed form numbers hit an empty Case and fall through to Return True. Any other number
    ''' above 180 returns False, and every number at or below 180 returns True, including zero and
    ''' negative values. For example, 6810 gives True, 181 gives False and 42 gives True.
    ''' </summary>
    Public Shared Function FormUnterstütztArchivierung(FormNummer As Integer) As Boolean
        Select Case FormNummer
            Case 6810, 7006, 7007, 6115, 6017
            Case Else
                If FormNummer > 180 Then
                    Return False
                End If
        End Select
        Return True
    End Function

    Public Overridable Property UnterstuetztArchivierung As Boolean
        Get
            ' Only while the flag still holds its initial value 2 does the result depend on
            ' FormNummer; after any assignment it is read straight from the stored 1 or 0.
            If bytUnterstuetztArchivierung = 2 Then
                Return FormUnterstütztArchivierung(FormNummer)
            Else
                Return bytUnterstuetztArchivierung <> 0
            End If
        End Get
        Set(value As Boolean)
            If value Then
                bytUnterstuetztArchivierung = 1
            Else
                bytUnterstuetztArchivierung = 0
            End If
        End Set
    End Property

    Public Property UseDeckblattDatei As Boolean = False

    ''' <summary>
    ''' In the base class this hook always returns True, and so does BeforePDFErstellung; derived
    ''' providers can override either one to return False.
    ''' </summary>
    Public Overridable Function BeforePrinting() As Boolean
        Return True
    End Function

    Public Overridable Function BeforePDFErstellung() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' All of the ZUGFeRD switches in this class default to off: nothing is forced, no XML is
    ''' produced with the PDF, no XRechnung is produced and the variant is Keine. Overrides turn
    ''' them on.
    ''' </summary>
    Public Overridable Function ZUGFeRDErzwingen() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Soll ZUGFeRD-XML mit PDF Erstellt werden
    ''' </summary>
    Public Overridable Function ZUGFeRD_XML_MitPDF_Erstellen() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Soll XRechnung (validierbare ZUGFeRD-Rechnung) erzeugt werden?
    ''' </summary>
    Public Overridable Function XRechnung_Erstellen() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' gewünschte ZUGFeRD Variante
    ''' </summary>
    Public Overridable ReadOnly Property ZUGFeRD_Variante As clsZUGFeRD_Varianten.Variante
        Get
            Return clsZUGFeRD_Varianten.Variante.Keine
        End Get
    End Property

    Public Overridable Property ZUGFeRD_XML_MitPDF_Dateiname As String

    ''' <summary>
    ''' Ermittelt ZUGFeRD-XML-Dateiname eines Druckjobs.
    ''' </summary>
    Public Overridable Function GetZUGFeRDXMLDatei(DebugWriter As quatero.DebugOutput.IDebugOutput, PDFDateiname As String) As String
        ' In the base class both overloads return an empty string; a derived provider supplies the
        ' XML file name by overriding them.
        Return ""
    End Function

    ''' <summary>
    ''' Ermittelt ZUGFeRD-XML-Dateiname eines Druckjobs.
    ''' </summary>
    Public Overridable Function GetZUGFeRDXMLDatei(Wunschdateiname As String, PDFDateiname As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' Zu verwendendes Konformitätslevel (bisher nur MINIMUM und EXTENDED).
    ''' Minimum ist nötig, wenn Datenfelder implementiert sind, die weder im XRechnungs- noch im Extendedschema vorkommen.
    ''' Extended wird bevorzugt, wenn keine passenden Datenfelder vorhanden sind.
    ''' </summary>
    Public Overridable Function GetZUGFeRDConformanceLevel() As String
        ' EXTENDED is returned unless a derived provider overrides this function.
        Return "EXTENDED"
    End Function

    ''' <summary>
    ''' Cache of help texts keyed by field name. It stays Nothing until the first VariableHilfeText
    ''' call and is then filled once for the FormNummer that is current at that moment.
    ''' </summary>
    Dim objColTexte As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' The first call loads every help row for FormNummer through the table adapter into
    ''' objColTexte, using FeldName as the key and Beschreibung as the value. Later calls reuse the
    ''' cache without going to the database again. Collection keys are compared without regard to
    ''' case, and any exception during loading or lookup gives an empty string.
    ''' </summary>
    Public Overridable Function VariableHilfeText(VarName As String) As String
        Try
            If objColTexte Is Nothing Then
                Dim datHilfetexte As New tblDruck_Formulartypen_VarFields_HilfeTableAdapters.Druck_Formulartypen_VarFields_HilfeTableAdapter
                Dim datSatzart As tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeDataTable = datHilfetexte.GetDataByFormTypID(FormNummer)
                Dim rowHilfetext As tblDruck_Formulartypen_VarFields_Hilfe.Druck_Formulartypen_VarFields_HilfeRow
                objColTexte = New Collection
                For Each rowHilfetext In datSatzart.Rows
                    objColTexte.Add(rowHilfetext.Beschreibung.ToString, rowHilfetext.FeldName)
                Next
            End If
            ' A name with no help row gives an empty string rather than an error.
            If objColTexte.Contains(VarName) Then
                Return objColTexte.Item(VarName)
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Overridable Property SeitenOffset As Integer = 0

    Public Overridable Property ImmerLeerzeilenErzeugen As Boolean = False

    ''' <summary>
    ''' Seitennummer die nach Beendigung des Ausdrucks in der Vorschau gewählt werden soll
    ''' </summary>
    Public Property SetToVorschauPage As Integer = -1

    ''' <summary>
    ''' Anzahl der Exemplare die gedruckt werden sollen, gesteuert durch innere Schleife im DetailEvaluate
    ''' </summary>
    Public Property AnzahlExemplare As Integer = 0

    ''' <summary>
    ''' The cursor starts at -1 after StartAusgabe, so the first call moves it to row 0. With three
    ''' header rows it goes to 0, 1 and 2, and KopfEOF becomes True on row 2.
    ''' </summary>
    Public Overridable Sub NextKopfsatz()
        intCurLineKopf += 1
    End Sub

    Public Overridable Sub NextDetailsatz()
        intCurLineDetails += 1
    End Sub

    ''' <summary>
    ''' The options are bit flags combined with Or. By default the preview shows page navigation,
    ''' printing, settings, the "page X of Y" display and saving.
    ''' </summary>
    Public Property VorschauAnsichtOptionen As TypPreviewAnzeigeOptionen = (TypPreviewAnzeigeOptionen.SeitenNavButtons Or TypPreviewAnzeigeOptionen.SeitenNavButtons Or TypPreviewAnzeigeOptionen.Drucken Or TypPreviewAnzeigeOptionen.Einstellungen Or TypPreviewAnzeigeOptionen.SeiteXvonY Or TypPreviewAnzeigeOptionen.Speichern)

#Region "Formularparameter"

    Public Property LLFormularElementeWertedatei As String

    ''' <summary>
    ''' Holds values entered for form elements. Each item is a two-element string array {name,
    ''' value} stored under the key "K" &amp; name. It is created lazily by SetLLLetzterFormularWert
    ''' and stays Nothing until the first call.
    ''' </summary>
    Protected objColFormWerte As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' Names that are empty or contain only spaces are ignored, although the collection is still
    ''' created. Setting a name again replaces the earlier entry, so each name appears at most once.
    ''' </summary>
    Public Sub SetLLLetzterFormularWert(VarName As String, Wert As String)
        If objColFormWerte Is Nothing Then
            objColFormWerte = New Collection
            ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "New objColFormWerte ")
        End If
        If Trim(VarName) <> "" Then
            Try
                ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, Ausgabebezeichnung & ".SetLLLetzterFormularWert " & VarName & "=" & Wert)
                ' Remove throws when the key is absent, which happens on the first value for a
                ' name; the empty Catch swallows that so the Add below always runs. A replaced
                ' entry moves to the end: after setting A=1, B=2 and then A=3, the order is B, A
                ' with A=3.
                objColFormWerte.Remove("K" & VarName)
            Catch ex As Exception
            End Try
            ' The value is stored as the pair {VarName, Wert} so that LLFormularWerteÜbergeben can
            ' recover the original name without stripping the "K" prefix from the key.
            objColFormWerte.Add(New String() {VarName, Wert}, "K" & VarName)
        End If
    End Sub

    ''' <summary>
    ''' Returns the second element of the stored pair. The result is an empty string when the name
    ''' is blank, when the name was never set, or when no value has been set at all, because then
    ''' Item throws on the Nothing collection and the Catch returns "".
    ''' </summary>
    Public Function GetLLLetzterFormularWert(VarName As String) As String
        If Trim(VarName) <> "" Then
            Try
                ' The debug line already reads Item, so a missing key throws here and the next
                ' line is never reached.
                ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, Ausgabebezeichnung & ".GetLLLetzterFormularWert " & VarName & "=" & objColFormWerte.Item("K" & VarName)(1))
                Return objColFormWerte.Item("K" & VarName)(1)
            Catch ex As Exception
                Return ""
            End Try
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Passes every stored pair to the receiver through SetVariable, in collection order, with an
    ''' empty placeholder and both flags False. Only the debug output is wrapped in Try, so an
    ''' exception thrown by SetVariable reaches the caller.
    ''' </summary>
    Public Sub LLFormularWerteÜbergeben(Datenempfänger As quatero.Druckengine.Interfaces.IVariablenÜbergabe)
        Dim V As String()

        If Not objColFormWerte Is Nothing AndAlso objColFormWerte.Count > 0 Then
            ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, ">>LLFormularWerteÜbergeben")
            ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "Formwerte vorhanden")
            ReDim V(2)
            ' For Each assigns each stored two-element array to V in turn; V(0) is the variable
            ' name and V(1) is the value.
            For Each V In objColFormWerte
                Try
                    ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "SetVariable: " & V(0) & "=" & V(1))
                Catch ex As Exception
                    ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, ex.Message)
                End Try
                Datenempfänger.SetVariable(V(0), V(1), "", False, False)
            Next
            ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "LLFormularWerteÜbergeben>>")
        ElseIf Not ProgVars() Is Nothing Then
            ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "keine Formwerte vorhanden" & " - " & Ausgabebezeichnung)
        End If
    End Sub

    ''' <summary>
    ''' Returns the live collection and not a copy, so callers see later changes. The value is
    ''' Nothing until something has been stored.
    ''' </summary>
    Public ReadOnly Property FormularwerteEingegeben As Collection
        Get
            Return objColFormWerte
        End Get
    End Property

#End Region

#Region "DocboxArchivierung"

    Public Property DocboxProvider As ArchivProvider

#End Region

#Region "ELOArchivierung"

    Public Overridable Property EloFrageAntwort As EvrovanMsgBoxResult

    Public Overridable Property EloFrageBereitsgestellt As Boolean

#End Region

#Region "Sykadocument"

    Public EvrovanArchivierungFrageAntwort As EvrovanMsgBoxResult
    Public EvrovanArchivierungFrageBereitsgestellt As Boolean

#End Region

    Dim strFaxNrEmpfänger As String

    Dim strFaxNameEmpfänger As String

    Public Property DruckMaster As clsDruckAllgemein

    Public Property PreviewNode As clsVorschauTreeViewNode

    Public Property KopfDaten As DataSet

    Dim blnMitUnterschrift As Boolean = False

    Public Overridable Property MitUnterschrift As Boolean
        Get
            Return blnMitUnterschrift
        End Get
        Set(value As Boolean)
            blnMitUnterschrift = value
        End Set
    End Property

    Dim objUnterschriftForm As Windows.Forms.Form

    Public Property UnterschriftForm As Windows.Forms.Form
        Get
            Return objUnterschriftForm
        End Get
        Set(value As Windows.Forms.Form)
            objUnterschriftForm = value
        End Set
    End Property

    Dim objDetailDaten As DataSet

    Public Property DetailDaten As DataSet
        Get
            Return objDetailDaten
        End Get
        Set(value As DataSet)
            objDetailDaten = value
        End Set
    End Property

    Public Property FormNummer As Integer
    Public Property VorlageNr As Integer

    Public Property DesignData As clsFormulartypDesignVarsFields

    Private objAktDatenEmpfänger As clsLLDruckDatenEmpfänger

    Public Property AktDatenEmpfänger As clsLLDruckDatenEmpfänger
        Get
            Return objAktDatenEmpfänger
        End Get
        Set(value As clsLLDruckDatenEmpfänger)
            objAktDatenEmpfänger = value
        End Set
    End Property

    ''' <summary>
    ''' The header cursor holds -1 before the first record. DruckVariablenDefinieren reads header
    ''' columns only when it is 0 or higher. The field is public, so other code can also move it.
    ''' </summary>
    Public intCurLineKopf As Integer = -1

    ''' <summary>
    ''' The detail cursor, with -1 meaning before the first row. It is read by GetCurrentDetailRow
    ''' and reported as quatero.DetailDatensatzNr.
    ''' </summary>
    Public intCurLineDetails As Integer = -1

    ''' <summary>
    ''' The print date defaults to the day the provider was created; DruckVariablenDefinieren
    ''' derives all of its DRUCKDATUM-based variables from it.
    ''' </summary>
    Dim datDruckdatum As Date = Date.Today

    ''' <summary>
    ''' Passed unchanged to the receiver as the AnzahlLeerzeilen variable.
    ''' </summary>
    Public Overridable Property LeerzeilenZwischenPositionen As Integer

    Public Overridable Sub LeerzeileErzeugen(DatenEmpfänger As IFelderÜbergabe)
    End Sub

    Dim intEtikettNr As Integer = 0

    Dim blnVariablenFürDateinameErzeugung As Boolean = False

#Region "Designerfunktionen"

    ''' <summary>
    ''' Declared WithEvents and assigned only through the LL property, whose setter adds or removes
    ''' the designer functions.
    ''' </summary>
    Protected WithEvents objLL As combit.ListLabel25.ListLabel

    ''' <summary>
    ''' Default equipment number used by Ausstattung, VertragZuAusstattung and AusstattungVonBis
    ''' when no number is passed. AnlageVertragsdaten always uses it, and the heading lookup in
    ''' Ausstattung is also keyed on it.
    ''' </summary>
    Public AusstattungNummer As Integer

    Public AusstattungBaumID As Integer

    ''' <summary>
    ''' Because each designer-function field is WithEvents, assigning a new instance attaches its
    ''' Handles method, and setting the field to Nothing in RemoveDesignerFunctions detaches it.
    ''' </summary>
    Protected WithEvents objWortX As DesignerFunction

    ''' <summary>
    ''' Registers WortX with two or three parameters: the text, the 1-based index of the wanted
    ''' piece and an optional separator. objLL must already be set, since the function is added to
    ''' its DesignerFunctions.
    ''' </summary>
    Private Sub AddWortXFunc()

        objWortX = New combit.ListLabel25.DesignerFunction

        With objWortX
            .FunctionName = "WortX"
            .GroupName = "quatero"
            .MinimalParameters = 2
            .MaximumParameters = 3
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "Zeichenfolge in der die x-te Zeichenfolge gesucht werden soll"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "Die gewünschte Zeichenfolge (1 basiert)"""
            .Parameter2.Type = LlParamType.Double

            .Parameter3.Description = "Trennzeichen (Default ',')"
            .Parameter3.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objWortX)
    End Sub

    Protected WithEvents objZahlToText As DesignerFunction

    ''' <summary>
    ''' Registers ZahlAlsText with one to three parameters: the number string, a text-set code and a
    ''' Boolean flag. The flag decides whether characters that are not digits are copied unchanged.
    ''' </summary>
    Private Sub AddZahlToTextFunc()

        objZahlToText = New combit.ListLabel25.DesignerFunction

        With objZahlToText
            .FunctionName = "ZahlAlsText"
            .GroupName = "quatero"
            .MinimalParameters = 1
            .MaximumParameters = 3
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "String der Zahl enthält die als Text ausgegeben werden soll"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "Kennzeichen der gewünschten Textvorgaben (Default='SDE')"
            .Parameter2.Type = LlParamType.String

            .Parameter3.Description = "Sollen enthaltene Tausender und Dezimaltrennzeichen mit ausgegeben werden"
            .Parameter3.Type = LlParamType.Boolean

        End With

        objLL.DesignerFunctions.Add(objZahlToText)
    End Sub

    Protected WithEvents objDatenLookup As DesignerFunction

    ''' <summary>
    ''' Registers DatenLookup with exactly four string parameters: the column, the table, the
    ''' condition and a fallback value. DatenLookup_Evaluate builds a query from them.
    ''' </summary>
    Private Sub AddDatenLookupFunc()

        objDatenLookup = New combit.ListLabel25.DesignerFunction

        With objDatenLookup
            .FunctionName = "DatenLookup"
            .GroupName = "quatero"
            .MinimalParameters = 4
            .MaximumParameters = 4
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "Spaltenname der Tabelle"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "Tabellenname"
            .Parameter2.Type = LlParamType.String

            .Parameter3.Description = "Abfragebedingung"
            .Parameter3.Type = LlParamType.String

            .Parameter4.Description = "Defaultwert falls keine Daten gefunden wurden"
            .Parameter4.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objDatenLookup)
    End Sub

    Protected WithEvents objUBSPrüfziffer As DesignerFunction

    ''' <summary>
    ''' Registers UBSPruefziffer with one string parameter; the result comes from
    ''' UBSPrüfzifferBerechnung.
    ''' </summary>
    Private Sub AddUBSPrüfzifferFunc()

        objUBSPrüfziffer = New combit.ListLabel25.DesignerFunction

        With objUBSPrüfziffer
            .FunctionName = "UBSPruefziffer"
            .GroupName = "quatero"
            .MinimalParameters = 1
            .MaximumParameters = 1
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "Ziffernfolge für die die Prüfziffer berechnet werden soll"
            .Parameter1.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objUBSPrüfziffer)
    End Sub

    Protected WithEvents objWinToBank As DesignerFunction

    ''' <summary>
    ''' Registers WinToBank with one string parameter, which is handed to UtilString.WinToBank.
    ''' </summary>
    Private Sub AddWinToBankFunc()

        objWinToBank = New combit.ListLabel25.DesignerFunction

        With objWinToBank
            .FunctionName = "WinToBank"
            .GroupName = "quatero"
            .MinimalParameters = 1
            .MaximumParameters = 1
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "Zeichenfolge die in UTF-8 kodiert werden soll"
            .Parameter1.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objWinToBank)
    End Sub

    Protected WithEvents objAusstattung As DesignerFunction

    ''' <summary>
    ''' Registers Ausstattung with two or three numeric parameters. With two, they are the row and
    ''' field number for the default AusstattungNummer; with three, the first one is the equipment
    ''' number.
    ''' </summary>
    Private Sub AddAusstattungFunc()

        objAusstattung = New combit.ListLabel25.DesignerFunction

        With objAusstattung
            .FunctionName = "Ausstattung"
            .GroupName = "quatero"
            .MinimalParameters = 2
            .MaximumParameters = 3
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "Ausstattungsnummer / Zeile"
            .Parameter1.Type = LlParamType.Double

            .Parameter2.Description = "Zeile/FeldNr"
            .Parameter2.Type = LlParamType.Double

            .Parameter3.Description = "FeldNr"
            .Parameter3.Type = LlParamType.Double
        End With

        objLL.DesignerFunctions.Add(objAusstattung)
    End Sub

    Protected WithEvents objVertragZuAusstattung As DesignerFunction

    ''' <summary>
    ''' Registers VertragZuAusstattung with one or two string parameters. With one it is a field
    ''' name; with two they are the equipment number and the field name.
    ''' </summary>
    Private Sub AddVertragZuAusstattungFunc()

        objVertragZuAusstattung = New combit.ListLabel25.DesignerFunction

        With objVertragZuAusstattung
            .FunctionName = "VertragZuAusstattung"
            .GroupName = "quatero"
            .MinimalParameters = 1
            .MaximumParameters = 2
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "Ausstattungsnummer / Feldname"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "Feldname"
            .Parameter2.Type = LlParamType.String

        End With

        objLL.DesignerFunctions.Add(objVertragZuAusstattung)
    End Sub

    Protected WithEvents objMesswert As DesignerFunction

    ''' <summary>
    ''' Registers Messwert with exactly one string parameter, the name of the measured value.
    ''' </summary>
    Private Sub AddMesswertFunc()

        objMesswert = New combit.ListLabel25.DesignerFunction

        With objMesswert
            .FunctionName = "Messwert"
            .GroupName = "quatero"
            .ResultType = combit.ListLabel25.LlParamType.String
            .MinimalParameters = 1
            .MaximumParameters = 1
            .Parameter1.Description = "gew. Messwert (Brennstoff, Abgastemperatur, Raumtemperatur, Kohlendioxyd, Sauerstoff, Rußzahl, Kohlenmonoxyd, Stickstoffmonoxyd, Abgasverlust, Wirkungsgrad, Bemerkung)"
            .Parameter1.Type = LlParamType.String
            .Parameter2.Description = "gew. Messwert"
            .Parameter2.Type = LlParamType.String
        End With

        objLL.DesignerFunctions.Add(objMesswert)
    End Sub

    Protected WithEvents objAusstattungVonBis As DesignerFunction

    ''' <summary>
    ''' Registers AusstattungVonBis with three or four numeric parameters. The parameters shift by
    ''' one position when an explicit equipment number comes first.
    ''' </summary>
    Private Sub AddAusstattungVonBisFunc()

        objAusstattungVonBis = New combit.ListLabel25.DesignerFunction

        With objAusstattungVonBis
            .FunctionName = "AusstattungVonBis"
            .GroupName = "quatero"
            .Description = "Liefert bei Bedarf mehrere Ausstattungsdaten."
            .MinimalParameters = 3
            .MaximumParameters = 4
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "Ausstattungsnummer / Von Zeile"
            .Parameter1.Type = LlParamType.Double

            .Parameter2.Description = "Von Zeile / Bis Zeile"
            .Parameter2.Type = LlParamType.Double

            .Parameter3.Description = "Bis Zeile / Spalte"
            .Parameter3.Type = LlParamType.Double

            .Parameter4.Description = "Spalte"
            .Parameter4.Type = LlParamType.Double

        End With

        objLL.DesignerFunctions.Add(objAusstattungVonBis)
    End Sub

    Protected WithEvents objAnlageVertragsdaten As DesignerFunction

    ''' <summary>
    ''' Registers AnlageVertragsdaten: the contract column to read and an optional 1-based contract
    ''' index.
    ''' </summary>
    Private Sub AddAnlageVertragsdatenFunc()

        objAnlageVertragsdaten = New combit.ListLabel25.DesignerFunction

        With objAnlageVertragsdaten
            .MinimalParameters = 1
            .MaximumParameters = 2
            .FunctionName = "AnlageVertragsdaten"
            .GroupName = "quatero"
            .ResultType = combit.ListLabel25.LlParamType.String

            .Parameter1.Description = "gewünschter Wert des Vertrags(Bezeichnung,Abschlußdatum,Enddatum,Vorher_anrufen,Bemerkung)"
            .Parameter1.Type = LlParamType.String

            .Parameter2.Description = "wievielten Vertrag(1,2,...)"
            .Parameter2.Type = LlParamType.Double

        End With

        objLL.DesignerFunctions.Add(objAnlageVertragsdaten)
    End Sub

    ''' <summary>
    ''' DatenLookup, UBSPruefziffer, ZahlAlsText, WortX and WinToBank are always registered.
    ''' Ausstattung and VertragZuAusstattung, AusstattungVonBis, Messwert and AnlageVertragsdaten
    ''' depend on their *FuncAnzeigen flags. The LL setter calls this method, so the flags must be
    ''' set before LL is assigned.
    ''' </summary>
    Public Overridable Sub AddDesignerFunctions()

        AddDatenLookupFunc()
        AddUBSPrüfzifferFunc()
        If AusstattungFuncAnzeigen Then
            AddAusstattungFunc()
            AddVertragZuAusstattungFunc()
        End If
        If AusstattungVonBisFuncAnzeigen Then
            AddAusstattungVonBisFunc()
        End If
        If MesswertFuncAnzeigen Then
            AddMesswertFunc()
        End If
        If AnlageVertragsdatenFuncAnzeigen Then
            AddAnlageVertragsdatenFunc()
        End If
        AddZahlToTextFunc()
        AddWortXFunc()
        AddWinToBankFunc()

    End Sub

    ''' <summary>
    ''' The five functions that are always registered are disposed without a check. The four
    ''' optional ones are checked for Nothing first, because their Add method runs only when its
    ''' flag was set. Clearing every field afterwards also detaches the WithEvents handlers.
    ''' </summary>
    Public Overridable Sub RemoveDesignerFunctions()

        objDatenLookup.Dispose()
        objUBSPrüfziffer.Dispose()
        If Not objAusstattung Is Nothing Then
            objAusstattung.Dispose()
        End If
        If Not objAusstattungVonBis Is Nothing Then
            objAusstattungVonBis.Dispose()
        End If
        If Not objMesswert Is Nothing Then
            objMesswert.Dispose()
        End If
        If Not objAnlageVertragsdaten Is Nothing Then
            objAnlageVertragsdaten.Dispose()
        End If
        If Not objVertragZuAusstattung Is Nothing Then
            objVertragZuAusstattung.Dispose()
        End If
        objZahlToText.Dispose()
        objWinToBank.Dispose()

        objVertragZuAusstattung = Nothing
        objZahlToText = Nothing
        objAusstattung = Nothing
        objAusstattungVonBis = Nothing
        objMesswert = Nothing
        objDatenLookup = Nothing
        objUBSPrüfziffer = Nothing
        objAnlageVertragsdaten = Nothing
        objWinToBank = Nothing
    End Sub

    ''' <summary>
    ''' Lookup table for ZahlAlsText, keyed by "K" &amp; a single character. It is filled by
    ''' SetZahlToTextLKZ or, failing that, on the first evaluation with the code "SDE".
    ''' </summary>
    Dim objZahlToTextCol As Microsoft.VisualBasic.Collection

    ''' <summary>
    ''' Call this before printing to use a text set other than the default one; the lazy load in
    ''' ZahlToText_Evaluate happens only while the collection is still Nothing.
    ''' </summary>
    Public Sub SetZahlToTextLKZ(LKZ As String)
        objZahlToTextCol = evrovanDruckStandardTexte.GetZahlToTextCollection(LKZ)
    End Sub

    ''' <summary>
    ''' Works through Parameter1 one character at a time and appends a space after every piece it
    ''' produces. A character with no entry in the table makes Item throw, and the empty Catch drops
    ''' it together with its space.
    ''' </summary>
    Private Sub ZahlToText_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objZahlToText.EvaluateFunction
        Dim intZ As Integer
        Dim strErg As String = ""
        Dim blnOnlyNumeric As Boolean = False
        If Not e.Parameter3 Is Nothing Then
            blnOnlyNumeric = CBool(e.Parameter3)
        End If
        If objZahlToTextCol Is Nothing Then
            objZahlToTextCol = evrovanDruckStandardTexte.GetZahlToTextCollection("SDE")
        End If

        e.ResultType = LlParamType.String
        For intZ = 1 To Len(e.Parameter1)
            Try
                ' When Parameter3 is True, characters that are not digits are copied unchanged.
                ' For example, "12a" becomes the text for 1, the text for 2 and "a", each followed
                ' by a space. When it is False, "a" is looked up as "Ka" and dropped if that key
                ' is absent.
                If blnOnlyNumeric And Not IsNumeric(Mid(e.Parameter1, intZ, 1)) Then
                    strErg &= Mid(e.Parameter1, intZ, 1) & " "
                Else
                    strErg &= objZahlToTextCol.Item("K" & Mid(e.Parameter1, intZ, 1)) & " "
                End If
            Catch ex As Exception
            End Try
        Next
        ' The result keeps the trailing space added after the last piece.
        e.ResultValue = strErg

    End Sub

    Private Sub UBSPrüfziffer_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objUBSPrüfziffer.EvaluateFunction

        e.ResultType = LlParamType.String
        e.ResultValue = UBSPrüfzifferBerechnung(CStr(e.Parameter1))

    End Sub

    ''' <summary>
    ''' Empty input returns an empty string without calling UtilString.WinToBank.
    ''' </summary>
    Private Sub WinToBank_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objWinToBank.EvaluateFunction

        e.ResultType = LlParamType.String
        If CStr(e.Parameter1) <> "" Then
            e.ResultValue = UtilString.WinToBank(CStr(e.Parameter1))
        Else
            e.ResultValue = ""
        End If

    End Sub

    ''' <summary>
    ''' Opens a new connection on each evaluation and builds the query by joining Parameter1 to
    ''' Parameter3 as text. For example, ("Name", "Tab", "Nr=5", "-") becomes SELECT Name FROM Tab
    ''' WHERE Nr=5. Parameter1 must name exactly one column, because the same string is used to read
    ''' the result from the first row.
    ''' </summary>
    Private Sub DatenLookup_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objDatenLookup.EvaluateFunction
        Dim C As SqlClient.SqlConnection
        Dim D As DataSet

        C = New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
        C.Open()
        D = OpenDataset(C, "SELECT " & e.Parameter1 & " FROM " & e.Parameter2 & " WHERE " & e.Parameter3)
        If D.Tables(0).Rows.Count > 0 Then
            e.ResultValue = D.Tables(0).Rows(0).Item(e.Parameter1)
        Else
            ' When no row matches, the fourth parameter is returned as text.
            e.ResultValue = e.Parameter4.ToString
        End If
        C.Close()
    End Sub

    Private Sub Ausstattung_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objAusstattung.EvaluateFunction
        Dim SCM As SqlClient.SqlCommand
        Dim SCN As SqlClient.SqlConnection
        Dim Zeile As Integer
        Dim FeldNr As Integer
        Dim RSvar As DataSet

        SCM = New SqlClient.SqlCommand
        SCN = New SqlClient.SqlConnection(SqlConnect.GetConnectionString)

        ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "->Ausstattung " & e.Parameter1 & "," & e.Parameter2 & IIf(e.Parameter3 Is Nothing, "", "," & e.Parameter3))
        e.ResultType = LlParamType.String
        e.ResultValue = ""
        If e.Parameter1.ToString <> "" Then
            SCN.Open()
            SCM.Connection = SCN
            SCM.CommandType = CommandType.StoredProcedure
            SCM.CommandText = "KD_GetAusstattungsFeld"
            SCM.Parameters.Add("@AusstattungsNr", SqlDbType.Int)
            SCM.Parameters.Add("@Zeile", SqlDbType.Int)
            SCM.Parameters.Add("@FeldNr", SqlDbType.Int)
            SCM.Parameters.Add("@Feld", SqlDbType.NVarChar, -1)
            SCM.Parameters("@Feld").Direction = ParameterDirection.Output

            ' This chooses between the call forms. Ausstattung(3, 2) uses AusstattungNummer with
            ' row 3 and field 2, while Ausstattung(17, 3, 2) uses equipment number 17 with row 3
            ' and field 2.
            If e.Parameter3 Is Nothing OrElse e.Parameter3.ToString = "" Then
                SCM.Parameters("@AusstattungsNr").Value = AusstattungNummer
                Zeile = e.Parameter1
                FeldNr = e.Parameter2
            Else
                SCM.Parameters("@AusstattungsNr").Value = CInt(e.Parameter1)
                Zeile = CInt(e.Parameter2)
                FeldNr = CInt(e.Parameter3)
            End If
            ' Row 0 returns headings instead of data. Field 0 gives the literal "Bezeichnung", and
            ' any other field number gives that column's Bezeichnung from KD_MakrosSpalten, or an
            ' empty string when there is no such column.
            If Zeile = 0 Then
                If FeldNr = 0 Then
                    e.ResultValue = "Bezeichnung"
                Else
                    RSvar = OpenDataset(SCN, "SELECT KD_MakrosSpalten.Bezeichnung FROM KD_MakrosSpalten INNER JOIN KD_Anlagen ON KD_MakrosSpalten.MakroID=KD_Anlagen.MakroID WHERE AnlageID=" & AusstattungNummer & " AND SpaltenNr=" & FeldNr)
                    If RSvar.Tables(0).Rows.Count > 0 Then
                        e.ResultValue = RSvar.Tables(0).Rows(0).Item("Bezeichnung").ToString
                    End If
                End If
            Else
                SCM.Parameters("@Zeile").Value = Zeile
                SCM.Parameters("@FeldNr").Value = FeldNr
                SCM.Parameters("@Feld").Value = ""
                ' Errors from the procedure are logged at DetailInfo level and turned into an
                ' empty result, so one faulty call does not stop the print.
                Try
                    SCM.ExecuteNonQuery()
                    e.ResultValue = SCM.Parameters("@Feld").Value.ToString
                Catch ex As Exception
                    ProgVars.AddDebug(TypDebugMeldungsArt.DetailInfo, "Ausstattung " & e.Parameter1 & "," & e.Parameter2 & IIf(e.Parameter3 Is Nothing, "", "," & e.Parameter3) & ex.Message)
                    e.ResultValue = ""
                End Try
            End If
        End If
        ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "Ausstattung->")
    End Sub

    ''' <summary>
    ''' Fills a DataSet from KD_GetVertragsFelder for one equipment number and returns the column
    ''' named by Feld from the first row. An unknown column or a missing table is caught and leaves
    ''' the empty result.
    ''' </summary>
    Private Sub VertragZuAusstattung_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objVertragZuAusstattung.EvaluateFunction
        Dim Feld As String
        Dim DS As DataSet
        Dim SCM As SqlClient.SqlCommand
        Dim SCN As SqlClient.SqlConnection
        Dim SDA As SqlClient.SqlDataAdapter

        DS = New DataSet
        SCM = New SqlClient.SqlCommand
        SCN = New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
        SDA = New SqlClient.SqlDataAdapter

        e.ResultType = LlParamType.String
        e.ResultValue = ""
        If CStr(e.Parameter1).ToString <> "" Then
            SCN.Open()
            SCM.Connection = SCN
            SCM.CommandType = CommandType.StoredProcedure
            SCM.CommandText = "KD_GetVertragsFelder"
            SCM.Parameters.Add("@AusstattungsNr", SqlDbType.Int)

            ' Called with one parameter, Parameter1 is the field name and AusstattungNummer
            ' supplies the number. Called with two, Parameter1 is the number and Parameter2 the
            ' field name.
            If e.Parameter2 Is Nothing OrElse e.Parameter2.ToString = "" Then
                SCM.Parameters("@AusstattungsNr").Value = AusstattungNummer
                Feld = CStr(e.Parameter1)
            Else
                SCM.Parameters("@AusstattungsNr").Value = CInt(e.Parameter1)
                Feld = CStr(e.Parameter2)
            End If

            SDA.SelectCommand = SCM
            SDA.Fill(DS)
            Try
                If DS.Tables(0).Rows.Count > 0 Then
                    e.ResultValue = DS.Tables(0).Rows(0).Item(Feld).ToString
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Joins a range of rows into one string, with vbCr after every value. Three parameters mean
    ''' (von, bis, Spalte) for AusstattungNummer, and four mean (Nummer, von, bis, Spalte). If von
    ''' is greater than bis the loop does not run and the result is an empty string.
    ''' </summary>
    Private Sub AusstattungVonBis_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objAusstattungVonBis.EvaluateFunction
        Dim C As SqlClient.SqlConnection
        Dim SCM As SqlClient.SqlCommand
        Dim i As Integer
        Dim iVon As Integer, iBis As Integer, iSpalte As Integer
        Dim tmpString As String = ""

        C = New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
        SCM = New SqlClient.SqlCommand
        C.Open()
        e.ResultType = LlParamType.String
        e.ResultValue = ""
        SCM.Connection = C
        SCM.CommandType = CommandType.StoredProcedure
        SCM.CommandText = "KD_GetAusstattungsFeld"
        SCM.Parameters.Add("@AusstattungsNr", SqlDbType.Int)
        SCM.Parameters.Add("@Zeile", SqlDbType.Int)
        SCM.Parameters.Add("@FeldNr", SqlDbType.Int)
        SCM.Parameters.Add("@Feld", SqlDbType.NVarChar, -1)
        SCM.Parameters("@Feld").Direction = ParameterDirection.Output

        If e.Parameter1.ToString <> "" Then
            If e.Parameter4 Is Nothing OrElse e.Parameter4.ToString = "" Then ' oder Spalte
                SCM.Parameters("@AusstattungsNr").Value = AusstattungNummer
                tmpString = ""
                iVon = CInt(e.Parameter1)
                iBis = CInt(e.Parameter2)
                iSpalte = CInt(e.Parameter3)
            Else
                SCM.Parameters("@AusstattungsNr").Value = CInt(e.Parameter1)
                iVon = CInt(e.Parameter2)
                iBis = CInt(e.Parameter3)
                iSpalte = CInt(e.Parameter4)
            End If
            ' Column -1 returns the row numbers themselves: (2, 4, -1) gives "2", "3" and "4",
            ' each followed by vbCr. Any other column calls the procedure once per row, so (2, 4,
            ' 5) makes three calls with FeldNr 5.
            If iSpalte = -1 Then
                For i = iVon To iBis
                    tmpString &= CStr(i) & vbCr
                Next
            Else
                SCM.Parameters("@FeldNr").Value = iSpalte

                For i = iVon To iBis
                    SCM.Parameters("@Zeile").Value = i
                    SCM.ExecuteNonQuery()
                    tmpString &= SCM.Parameters("@Feld").Value.ToString & vbCr
                Next
            End If
            e.ResultValue = tmpString
        End If
        C.Close()
    End Sub

    ''' <summary>
    ''' Reads one measured value for AusstattungBaumID through KD_GetMesswertFeld. An empty name
    ''' gives an empty result without opening the connection.
    ''' </summary>
    Private Sub Messwert_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objMesswert.EvaluateFunction
        Dim C As SqlClient.SqlConnection
        Dim SCM As SqlClient.SqlCommand

        C = New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
        SCM = New SqlClient.SqlCommand
        ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "->Messwert(" & e.Parameter1 & ")")

        e.ResultType = LlParamType.String
        e.ResultValue = ""
        If e.Parameter1.ToString <> "" Then
            C.Open()
            SCM.Connection = C
            SCM.CommandType = CommandType.StoredProcedure
            SCM.CommandText = "KD_GetMesswertFeld"
            SCM.Parameters.Add("@ParentID", SqlDbType.Int)
            SCM.Parameters.Add("@FeldName", SqlDbType.NVarChar, -1)
            SCM.Parameters.Add("@Feld", SqlDbType.NVarChar, -1)
            SCM.Parameters("@Feld").Direction = ParameterDirection.Output
            SCM.Parameters("@ParentID").Value = AusstattungBaumID
            SCM.Parameters("@FeldName").Value = e.Parameter1.ToString
            Try
                SCM.ExecuteNonQuery()
                e.ResultValue = SCM.Parameters("@Feld").Value.ToString
                ' For Brennstoff the stored value is treated as a Nummer in the Brennstoffe table
                ' and replaced by its Bezeichnung, or by "unbekannter Brennstoff" when no row
                ' matches. Any exception, including one from this lookup, gives an empty string.
                If e.Parameter1 = "Brennstoff" Then
                    Dim R As DataSet
                    R = OpenDataset(C, "Select Bezeichnung FROM Brennstoffe WHERE Nummer=" & e.ResultValue)
                    If R.Tables(0).Rows.Count > 0 Then
                        e.ResultValue = R.Tables(0).Rows(0).Item("Bezeichnung").ToString
                    Else
                        e.ResultValue = "unbekannter Brennstoff"
                    End If
                End If
            Catch ex As Exception
                e.ResultValue = ""
            End Try
            C.Close()
        End If
        ProgVars.AddDebug(TypDebugMeldungsArt.SuperDetail, "Messwert->")
    End Sub

    ''' <summary>
    ''' Collects every contract linked to the installation AusstattungNummer by walking KD_Baum from
    ''' the Typ 2 node to its Typ 5 children, then returns column Parameter1 of the chosen contract.
    ''' Rows are taken in the order the query returns them.
    ''' </summary>
    Private Sub AnlageVertragsdaten_Evaluate(ByVal sender As Object, ByVal e As EvaluateFunctionEventArgs) Handles objAnlageVertragsdaten.EvaluateFunction
        Dim C As SqlClient.SqlConnection
        Dim R As DataSet
        Dim Vertrags_Index As Integer

        C = New SqlClient.SqlConnection(SqlConnect.GetConnectionString)
        C.Open()
        e.ResultType = LlParamType.String
        e.ResultValue = ""
        R = OpenDataset(C, "Select kv.* FROM KD_Anlagen As ka INNER JOIN KD_Baum As kba On kba.ObjektID=ka.AnlageID And kba.Typ=2 INNER JOIN KD_Baum As kbv On kbv.ParentID=kba.BaumID And kbv.Typ=5 INNER JOIN KD_Vertraege As kv On kv.VertragsID=kbv.ObjektID Where ka.AnlageID = " & AusstattungNummer)
        If R.Tables(0).Rows.Count > 0 Then
            ' The index is 1-based, and Val together with Math.Max turns empty, zero, negative or
            ' non-numeric input into 1. With two contracts, an index of 3 reads Rows(2), which
            ' throws, so a message box appears and the result stays empty.
            If Not e.Parameter2 Is Nothing AndAlso e.Parameter2.ToString <> "" Then
                Vertrags_Index = Math.Max(Val(e.Parameter2), 1)
            Else
                Vertrags_Index = 1
            End If
            Try
                e.ResultValue = R.Tables(0).Rows(Vertrags_Index - 1).Item(e.Parameter1)
            Catch ex As Exception
                MsgBox("Fehler bei Ermittlung der " & CStr(Vertrags_Index) & ". Vertragsdaten aufgetreten!" & vbCrLf & Err.Description)
            End Try
        End If
        C.Close()
    End Sub

#End Region

    Public Overridable Sub AddContextMenuEinträge(P As PopUp)
    End Sub

    Public Overridable Property eMailErstellt As Boolean

    Public Overridable Property PDFErstellt As Boolean

    Public Overridable Property ELOArchiviert As Boolean

    Public Overridable Property EvrovanArchiviert As Boolean

    Public Overridable Property VorgangGedruckt As Boolean

    Public Property DatenausgabeFürEtikettendruck As Boolean

    Public Overridable Property PDFDateiname As String

    ''' <summary>
    ''' An alias that reads and writes through the overridable PDFDateiname property, so an override
    ''' of PDFDateiname also governs this one.
    ''' </summary>
    Public Overridable Property PDFDateinameDirekt As String
        Get
            Return PDFDateiname
        End Get
        Set(value As String)
            PDFDateiname = value
        End Set
    End Property

    Public Overridable Function DruckeinstellungenAusVorschauÄnderbar() As Boolean
        Return False
    End Function

    Public Overridable Sub DruckeinstellungenÄndern()
    End Sub

    ''' <summary>
    ''' True once the cursor has reached the last row, not after it has passed it. Without header
    ''' data AnzahlKopfRows is 1, so after one NextKopfsatz the cursor is 0 and the result is True.
    ''' </summary>
    Public Overridable Function KopfEOF() As Boolean
        Return intCurLineKopf >= AnzahlKopfRows - 1
    End Function

    ''' <summary>
    ''' With no detail rows the count is 0, so the result is already True at -1, right after
    ''' StartAusgabe.
    ''' </summary>
    Public Overridable Function DetailEOF() As Boolean
        Return intCurLineDetails >= AnzahlDetailRows - 1
    End Function

    ''' <summary>
    ''' Returns 1 when KopfDaten is Nothing or has no table, because the exception is caught, so a
    ''' job without header data still counts one header record.
    ''' </summary>
    Public Overridable ReadOnly Property AnzahlKopfRows As Integer
        Get
            Try
                Return KopfDaten.Tables(0).Rows.Count
            Catch ex As Exception
                Return 1
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 instead of 1 when there is no detail data, so a missing detail set counts as no
    ''' rows at all.
    ''' </summary>
    Public Overridable ReadOnly Property AnzahlDetailRows As Integer
        Get
            Try
                Return DetailDaten.Tables(0).Rows.Count
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Resets both cursors to before the first row. Call it before each run, because NextKopfsatz
    ''' and NextDetailsatz only ever increment.
    ''' </summary>
    Public Overridable Sub StartAusgabe()
        intCurLineKopf = -1
        intCurLineDetails = -1
    End Sub

    ''' <summary>
    ''' Replacing an existing instance with Nothing removes the designer functions. Any assignment
    ''' of an instance adds them again, using the *FuncAnzeigen flags as they stand at that moment.
    ''' </summary>
    Public Overridable Property LL As ListLabel
        Get
            Return Me.objLL
        End Get
        Set(ByVal Value As ListLabel)
            If Not Me.objLL Is Nothing AndAlso Value Is Nothing Then
                Me.RemoveDesignerFunctions()
            End If
            Me.objLL = Value
            If Not IsNothing(Value) Then
                Me.AddDesignerFunctions()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Asks the List &amp; Label core whether the loaded layout uses the variable. Without an
    ''' instance, Nothing is returned, which converts to False for a Boolean.
    ''' </summary>
    Public Function IsVariableUsed(VariablenName As String) As Boolean
        If Not Me.objLL Is Nothing Then
            Return Me.objLL.Core.LlPrintIsVariableUsed(VariablenName)
        End If
        Return Nothing
    End Function

    Public Function IsFieldUsed(Fieldname As String) As Boolean
        If Not Me.objLL Is Nothing Then
            Return Me.objLL.Core.LlPrintIsFieldUsed(Fieldname)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds schema-only tables from DesignData for design mode. The local KopfDaten and
    ''' DetailDaten hide the properties of the same name, so the provider's real data is left
    ''' untouched.
    ''' </summary>
    Public Overridable Function GetLLDataSource_Design() As DataSet

        Dim KopfDaten As New DataSet
        Dim DetailDaten As New DataSet
        KopfDaten.Tables.Add()
        DesignData.AddDesignVariablen(KopfDaten)
        DetailDaten.Tables.Add()
        DesignData.AddDesignFelder(DetailDaten)

        Return GetLLDataSource(KopfDaten, DetailDaten)

    End Function

    ''' <summary>
    ''' Copies the first table of each set, names the copies Kopfdaten and Detaildaten, and adds an
    ''' Int16 ParentID column set to 1 in every row. A relation on that column then makes every
    ''' detail row a child of the single header row; with one header row and five detail rows, all
    ''' five hang under that one header.
    ''' </summary>
    Friend Overridable Function GetLLDataSource(KopfDs As DataSet, DetailDs As DataSet) As DataSet
        Dim DataSetErgebnis As DataSet = New DataSet
        Dim DataRelation As DataRelation
        Dim objColumnParentKopfDaten As DataColumn
        Dim objColumnParentDetailDaten As DataColumn
        Dim objConstraint As System.Data.ForeignKeyConstraint
        Dim objUniqueAdd As System.Data.UniqueConstraint
        Dim RowKopf As DataRow
        Dim RowDetail As DataRow

        ' A header set with no columns, or no header set at all, returns DetailDs itself, not a
        ' copy. The header set must have at least one table, and when headers are present DetailDs
        ' must have one too.
        If Not IsNothing(KopfDs) AndAlso KopfDs.Tables(0).Columns.Count > 0 Then
            DataSetErgebnis.Tables.Add(KopfDs.Tables(0).Copy)
            DataSetErgebnis.Tables(0).TableName = "Kopfdaten"
            objColumnParentKopfDaten = New DataColumn("ParentID", Type.GetType("System.Int16"))
            objColumnParentKopfDaten.DefaultValue = 1
            DataSetErgebnis.Tables(0).Columns.Add(objColumnParentKopfDaten)
            For Each RowKopf In DataSetErgebnis.Tables(0).Rows
                RowKopf.BeginEdit()
                RowKopf.Item("ParentID") = 1
                RowKopf.EndEdit()
            Next

            DataSetErgebnis.Tables.Add(DetailDs.Tables(0).Copy)
            DataSetErgebnis.Tables(1).TableName = "Detaildaten"
            objColumnParentDetailDaten = New DataColumn("ParentID", Type.GetType("System.Int16"))
            objColumnParentDetailDaten.DefaultValue = 1
            DataSetErgebnis.Tables(1).Columns.Add(objColumnParentDetailDaten)
            For Each RowDetail In DataSetErgebnis.Tables(1).Rows
                RowDetail.BeginEdit()
                RowDetail.Item("ParentID") = 1
                RowDetail.EndEdit()
            Next

            objColumnParentKopfDaten = DataSetErgebnis.Tables(0).Columns("ParentID")
            ' The unique constraint on ParentID lets the header table hold at most one row,
            ' because every row carries 1; with two header rows, adding the constraint throws.
            objUniqueAdd = New UniqueConstraint("Constraint", New DataColumn() {DataSetErgebnis.Tables(0).Columns("ParentID")})
            DataSetErgebnis.Tables(0).Constraints.Add(objUniqueAdd)

            objColumnParentDetailDaten = DataSetErgebnis.Tables("Detaildaten").Columns("ParentID")
            ' The foreign key requires each detail ParentID to exist in the header table. All of
            ' its rules are None, so deletes and updates in the header do not cascade.
            objConstraint = New ForeignKeyConstraint("FKConstraint", objColumnParentKopfDaten, objColumnParentDetailDaten)
            objConstraint.DeleteRule = Rule.None
            objConstraint.UpdateRule = Rule.None
            objConstraint.AcceptRejectRule = AcceptRejectRule.None
            DataSetErgebnis.Tables("Detaildaten").Constraints.Add(objConstraint)
            DataSetErgebnis.EnforceConstraints = True
            DataRelation = DataSetErgebnis.Relations.Add(DataSetErgebnis.Tables(0).Columns("ParentID"),
                                                                             DataSetErgebnis.Tables(1).Columns("ParentID"))

            Return DataSetErgebnis
        Else
            Return DetailDs
        End If


    End Function

    ''' <summary>
    ''' Builds the data source from the provider's current KopfDaten and DetailDaten.
    ''' </summary>
    Public Overridable Function GetLLDataSource() As DataSet
        Return GetLLDataSource(KopfDaten, DetailDaten)
    End Function

    Public Overridable Property Ausgabebezeichnung As String

    Private strEmailEmpfänger() As String
    Private strEmailCCEmpfänger() As String
    Private strEmailBCCEmpfänger() As String

    Public Overridable Property eMailEmpfänger As String()
        Get
            Return strEmailEmpfänger
        End Get
        Set(value As String())
            strEmailEmpfänger = value
        End Set
    End Property

    Public Overridable Property eMailCCEmpfänger As String()
        Get
            Return strEmailCCEmpfänger
        End Get
        Set(value As String())
            strEmailCCEmpfänger = value
        End Set
    End Property

    Public Overridable Property eMailBCCEmpfänger As String()
        Get
            Return strEmailBCCEmpfänger
        End Get
        Set(value As String())
            strEmailBCCEmpfänger = value
        End Set
    End Property

    Public Overridable Property eMailBetreffAbweichend As String = ""

    Public Overridable Property eMailTextAbweichend As String = ""

    Public Overridable Property FaxNrEmpfänger As String
        Get
            Return strFaxNrEmpfänger
        End Get
        Set(value As String)
            strFaxNrEmpfänger = value
        End Set
    End Property

    Public Overridable Property FaxNameEmpfänger As String
        Get
            Return strFaxNameEmpfänger
        End Get
        Set(value As String)
            strFaxNameEmpfänger = value
        End Set
    End Property

    Public Overridable Function DefaultPDFAblagepfad() As String
        Return ""
    End Function

    ''' <summary>
    ''' Asks the user for a file name in a save dialog with a PDF filter, preset to Export.pdf and
    ''' titled with Ausgabebezeichnung. Cancelling returns an empty string, and RestoreDirectory
    ''' puts the working directory back afterwards.
    ''' </summary>
    Public Overridable Function DefaultPDFDateiname() As String

        Dim objSaveFileDialog As New Windows.Forms.SaveFileDialog

        objSaveFileDialog.ShowHelp = False
        objSaveFileDialog.Filter = "Adobe PDF Format|*.PDF"
        objSaveFileDialog.Title = Me.Ausgabebezeichnung & " - Speichern unter "
        objSaveFileDialog.FileName = "Export.pdf"
        objSaveFileDialog.RestoreDirectory = True

        If objSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return objSaveFileDialog.FileName
        End If

        Return ""

    End Function

    ''' <summary>
    ''' In the base class the mail attachment name comes from the same dialog.
    ''' </summary>
    Public Overridable Function DefaultPDFDateinameFürMail() As String
        Return DefaultPDFDateiname()
    End Function

    ''' <summary>
    ''' The archiving hooks all return False in the base class; a derived provider overrides them to
    ''' archive the printout.
    ''' </summary>
    Public Overridable Function AusdruckInELOArchivieren(objELO As Elo.ELO) As Boolean
        Return False
    End Function

    Public Overridable Function AusdruckInELOArchivieren(objELO As Elo.ELO, PDFDateiname As String) As Boolean
        Return False
    End Function

    Public Overridable Function AusdruckInDocBoxArchivieren(CurrentDocboxProvider As ArchivProvider, PDFDateiname As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Creates a provider with no data sets, which suits design mode; DesignData is built from the
    ''' form and template numbers.
    ''' </summary>
    Public Sub New(FormNummer As Integer,
                   VorlageNr As Integer)
        Me.New()
        Me.FormNummer = FormNummer
        Me.VorlageNr = VorlageNr
        DesignData = New clsFormulartypDesignVarsFields(FormNummer, VorlageNr)
    End Sub

    Public Sub New(FormNummer As Integer,
                   VorlageNr As Integer,
                   KopfDaten As DataSet, DetailDaten As DataSet, Ausgabebezeichnung As String)
        Me.New(FormNummer, VorlageNr, KopfDaten, DetailDaten, Ausgabebezeichnung, False)
    End Sub

    ''' <summary>
    ''' The incoming DataSets are copied, so later changes to the caller's sets do not reach the
    ''' provider, and a Nothing argument leaves the property Nothing. DesignData is created after
    ''' the numbers are stored.
    ''' </summary>
    Public Sub New(FormNummer As Integer,
                   VorlageNr As Integer,
                   KopfDaten As DataSet, DetailDaten As DataSet, Ausgabebezeichnung As String, DatenFürDateinameerzeugung As Boolean)
        Me.New()

        If Not IsNothing(KopfDaten) Then

            Me.KopfDaten = KopfDaten.Copy
        End If
        If Not IsNothing(DetailDaten) Then

            Me.DetailDaten = DetailDaten.Copy
        End If
        Me.FormNummer = FormNummer
        Me.VorlageNr = VorlageNr
        DesignData = New clsFormulartypDesignVarsFields(FormNummer, VorlageNr)
        Me.Ausgabebezeichnung = Ausgabebezeichnung
        blnVariablenFürDateinameErzeugung = DatenFürDateinameerzeugung
    End Sub

    ''' <summary>
    ''' Sets the print date again to the current day.
    ''' </summary>
    Public Sub New()
        datDruckdatum = Date.Today

    End Sub

    ''' <summary>
    ''' Returns the n-th piece of Parameter1 split at the separator in Parameter3, which stays an
    ''' empty string when that parameter is missing. UtilString.CutBeforeChar is called n-1 times
    ''' with its results discarded, and the value of one further call becomes the result. For n = 3
    ''' the loop makes two calls before the third is returned, and for n of 1 or less the loop does
    ''' not run.
    ''' </summary>
    Private Sub objWortX_EvaluateFunction(sender As Object, e As EvaluateFunctionEventArgs) Handles objWortX.EvaluateFunction

        Dim strWort As String = ""
        Dim strText As String = CStr(e.Parameter1)

        If Not e.Parameter3 Is Nothing Then
            strWort = CStr(e.Parameter3)
        End If
        e.ResultType = LlParamType.String

        For i = 1 To CInt(e.Parameter2) - 1
            UtilString.CutBeforeChar(strText, strWort, "l")
        Next

        e.ResultValue = UtilString.CutBeforeChar(strText, strWort, "l")

    End Sub

    Public Overridable Sub CheckDigitaleProjektmappeUpload(SendeDatei As String)
    End Sub

    ''' <summary>
    ''' These flags are read only when LL is assigned, so changing them afterwards has no effect
    ''' until LL is assigned again. By default Ausstattung and AusstattungVonBis are offered, and
    ''' AnlageVertragsdaten and Messwert are not.
    ''' </summary>
    Public Property AusstattungFuncAnzeigen As Boolean = True

    Public Property AusstattungVonBisFuncAnzeigen As Boolean = True

    Public Property AnlageVertragsdatenFuncAnzeigen As Boolean = False

    Public Property MesswertFuncAnzeigen As Boolean = False

    ''' <summary>
    ''' Passes variables to the receiver in this order: fixed date variables, entries only for
    ''' placeholder editors, file-name formats, header columns or design samples, user-defined
    ''' variables, company data and finally the entered form values. DruckDatum supplies the
    ''' print-date variables and Uhrzeit the time variables.
    ''' </summary>
    Public Overridable Sub DruckVariablenDefinieren(DatenEmpfänger As IVariablenÜbergabe, DesignModus As Boolean)
        DatenEmpfänger.SetVariable("KeineDetailsAusgeben", "", "", False, False)
        DatenEmpfänger.SetVariable("DRUCKDATUM", DruckDatum, "[DRUCKDATUM]", True, True)

        ' The receiver is recognised by the name of its runtime class, compared without regard to
        ' case under Option Compare Text. Only these two class names get the date-offset entries
        ' with input fields; a subclass of either one has a different name and gets none of them.
        If TypeName(DatenEmpfänger) = "IntellisenseListBox" Or TypeName(DatenEmpfänger) = "clsPlatzhalterErsetzen" Then
            Dim HilfeStr As String
            Dim i As Integer
            ' Gives the 31 December two years after the year of DruckDatum, formatted as
            ' dd.MM.yyyy: a print date in year Y gives 31.12 of Y+2.
            DatenEmpfänger.SetVariable("§14b Datum", Format(DateSerial(Year(DruckDatum) + 2, 12, 31), "dd.MM.yyyy"), "<§14b_Datum>", True, False)
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum +", "", "<Druckdatum+", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum -", "", "<Druckdatum-", True, True, "0", ">")
            ' Switch maps 1 to 7 onto Mo to So, which creates a plus entry and a minus entry for
            ' each weekday, fourteen in all.
            For i = 1 To 7
                HilfeStr = Microsoft.VisualBasic.Switch(i = 1, "Mo", i = 2, "Di", i = 3, "Mi", i = 4, "Do", i = 5, "Fr", i = 6, "Sa", i = 7, "So")
                DatenEmpfänger.SetVariableMitEingabe("Druckdatum_" & HilfeStr & " +", "", "<Druckdatum_" & HilfeStr & "+", True, True, "0", ">")
                DatenEmpfänger.SetVariableMitEingabe("Druckdatum_" & HilfeStr & " -", "", "<Druckdatum_" & HilfeStr & "-", True, True, "0", ">")
            Next
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsanfang -", "", "<Druckdatum_Monatsanfang-", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsanfang +", "", "<Druckdatum_Monatsanfang+", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsende -", "", "<Druckdatum_Monatsende-", True, True, "0", ">")
            DatenEmpfänger.SetVariableMitEingabe("Druckdatum_Monatsende +", "", "<Druckdatum_Monatsende+", True, True, "0", ">")
        End If

        DatenEmpfänger.SetVariable("YYYY", Format(DruckDatum, "yyyy"), "", True, True)

        ' Only receivers that ask for file-name variables get these formats. Uhrzeit is the time
        ' captured when the provider was created, while the Tagesdatum variants use today's date
        ' at the moment of the call.
        If DatenEmpfänger.VariablenFürDateinameerzeugung Then 'Variablen in Dateiname
            DatenEmpfänger.SetVariable("YYYYMMDD", Format(DruckDatum, "yyyyMMdd"), "[YYYYMMDD]", True, True)
            DatenEmpfänger.SetVariable("YYMMDD", Format(DruckDatum, "yyMMdd"), "[YYMMDD]", True, True)
            DatenEmpfänger.SetVariable("MM.YYYY", Format(DruckDatum, "MM.yyyy"), "[MM.YYYY]", True, True)
            DatenEmpfänger.SetVariable("MM.YY", Format(DruckDatum, "MM.yy"), "[MM.YY]", True, True)
            DatenEmpfänger.SetVariable("DD.MM.YYYY", Format(DruckDatum, "dd.MM.yyyy"), "[DD.MM.YYYY]", True, True)
            DatenEmpfänger.SetVariable("DD.MM.YY", Format(DruckDatum, "dd.MM.yy"), "[DD.MM.YY]", True, True)
            DatenEmpfänger.SetVariable("Uhrzeit", Format(Uhrzeit, "HH.mm.ss"), "", True, True)
            DatenEmpfänger.SetVariable("UhrzeitHHMMSS", Format(Uhrzeit, "HHmmss"), "", True, True)
            DatenEmpfänger.SetVariable("Tagesdatum", Format(Date.Today, "dd.MM.yyyy"), "[Tagesdatum]", True, True)
            DatenEmpfänger.SetVariable("TagesdatumYYMMDD", Format(Date.Today, "yyMMdd"), "[TagesdatumYYMMDD]", True, True)
            DatenEmpfänger.SetVariable("TagesdatumYYYYMMDD", Format(Date.Today, "yyyyMMdd"), "[TagesdatumYYYYMMDD]", True, True)
        End If
        DatenEmpfänger.SetVariable("TagesdatumYYYY", Format(Date.Today, "yyyy"), "", True, True)
        DatenEmpfänger.SetVariable("AnzahlLeerzeilen", LeerzeilenZwischenPositionen, "", False, False)
        If DesignModus Then
            Me.DesignData.GetVariablenFürDesignModus(DatenEmpfänger)

            DatenEmpfänger.SetVariable("AnzahlDatensätze", 1, "[AnzahlDatensätze]", True, False)
            DatenEmpfänger.SetVariable("AnzahlSeiten", 0, "", False, False)
            DatenEmpfänger.SetVariable("Falzstrich", False, "[Falzstrich]", False, False)
        Else
            Dim C As DataSet
            Dim col As DataColumn
            DatenEmpfänger.SetVariable("AnzahlDatensätze", AnzahlDetailRows, "[AnzahlDatensätze]", True, False)
            DatenEmpfänger.SetVariable("Falzstrich", ProgVars.Falzstriche, "[Falzstrich]", False, False)
            ' Header columns are sent only once NextKopfsatz has moved the cursor to a row.
            ' ParentID and Zeitmarke are skipped.
            If Not KopfDaten Is Nothing AndAlso intCurLineKopf >= 0 Then
                C = KopfDaten
                For Each col In C.Tables(0).Columns
                    If col.ColumnName <> "ParentID" AndAlso col.ColumnName <> "Zeitmarke" Then
                        ' DesignData's LL type for the column decides the conversion. A DBNull is
                        ' replaced by DesignData's default value for that column, converted to the
                        ' same type, so the receiver always gets a typed value.
                        Select Case DesignData.VariableLLTyp(col.ColumnName)
                            Case combit.ListLabel25.LlFieldType.Numeric
                                If IsDBNull(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)) Then
                                    DatenEmpfänger.SetVariable(col.ColumnName, ConvertToDouble(DesignData.Variable_GetDefaultWert(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                Else
                                    DatenEmpfänger.SetVariable(col.ColumnName, ConvertToDouble(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                End If
                            Case combit.ListLabel25.LlFieldType.Date,
                                combit.ListLabel25.LlFieldType.Date_OLE
                                If IsDBNull(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)) Then
                                    DatenEmpfänger.SetVariable(col.ColumnName, ConvertToDate(DesignData.Variable_GetDefaultWert(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                Else
                                    DatenEmpfänger.SetVariable(col.ColumnName, ConvertToDate(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                End If
                            Case combit.ListLabel25.LlFieldType.Boolean
                                If IsDBNull(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)) Then
                                    DatenEmpfänger.SetVariable(col.ColumnName, ConvertToBoolean(DesignData.Variable_GetDefaultWert(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                Else
                                    DatenEmpfänger.SetVariable(col.ColumnName, ConvertToBoolean(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                End If
                            Case Else
                                If IsDBNull(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)) Then
                                    DatenEmpfänger.SetVariable(col.ColumnName, CStr(DesignData.Variable_GetDefaultWert(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                Else
                                    DatenEmpfänger.SetVariable(col.ColumnName, CStr(C.Tables(0).Rows(intCurLineKopf).Item(col.ColumnName)), "[" & col.ColumnName & "]", True, False)
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        DesignData.BenutzerdefinierteVariablenÜbergeben(DatenEmpfänger, FormNummer, VorlageNr, True)

        ' In SQL LIKE the underscore is a single-character wildcard, so the query also matches
        ' names without an underscore at position 6; the Mid test keeps only those with a real
        ' underscore. For example, Feldname "Firma_Name" becomes the variable Firma.Name, with at
        ' most 40 characters taken after the underscore.
        Dim FirmenDaten As DataSet = OpenDataset("Select * FROM Vorgaben WHERE Feldname Like 'Firma_%'")
        Dim FirmenDatenZeile As DataRow
        For Each FirmenDatenZeile In FirmenDaten.Tables(0).Rows
            If Mid(FirmenDatenZeile.Item("Feldname"), 6, 1) = "_" Then
                DatenEmpfänger.SetVariable("Firma." & Mid(FirmenDatenZeile.Item("Feldname"), 7, 40), FirmenDatenZeile.Item("Wert").ToString, "", False, False)
            End If
        Next

        ' The form values are passed last, after every other variable.
        LLFormularWerteÜbergeben(DatenEmpfänger)

    End Sub

    ''' <summary>
    ''' Uses the short date format of the current culture, unlike the fixed dd.MM.yyyy patterns used
    ''' in DruckVariablenDefinieren.
    ''' </summary>
    Public Overridable Function DruckDatumFormatiert() As String
        Return DruckDatum.ToShortDateString
    End Function

    Public Overridable Property DruckDatum As Date
        Get
            Return datDruckdatum
        End Get
        Set(value As Date)
            datDruckdatum = value
        End Set
    End Property

    ''' <summary>
    ''' DBNull and values that are not numeric both give the default. For example, "abc" returns
    ''' DefaultWert, while a numeric value is converted to Double.
    ''' </summary>
    Public Shared Function NotDBNull(DBFeld As Object, DefaultWert As Double) As Double
        If IsDBNull(DBFeld) Then
            Return DefaultWert
        Else
            If IsNumeric(DBFeld) Then
                Return DBFeld
            Else
                Return DefaultWert
            End If
        End If
    End Function

    ''' <summary>
    ''' DBNull gives the default; any other value is converted to String by the implicit conversion
    ''' on return.
    ''' </summary>
    Public Shared Function NotDBNull(DBFeld As Object, DefaultWert As String) As String
        If IsDBNull(DBFeld) Then
            Return DefaultWert
        Else
            Return DBFeld
        End If
    End Function

    ''' <summary>
    ''' In design mode, sample fields come from DesignData and the record number is 0. Otherwise
    ''' quatero.DetailDatensatzNr carries the zero-based detail cursor, and each column of the
    ''' current detail row is sent except ParentID, Zeitmarke and Zeitstempel. Nothing is sent when
    ''' there is no current row.
    ''' </summary>
    Public Overridable Sub DruckfelderDefinieren(DatenEmpfänger As clsDruckDatenEmpfänger, DesignModus As Boolean)
        If DesignModus Then
            DesignData.GetFelderFürDesignmodus(DatenEmpfänger)
            DatenEmpfänger.SetField("quatero.DetailDatensatzNr", 0)
        Else
            Dim ColItem As clsFormulartypDesignVarsFields.LLFeldSpeicher

            ColItem = DesignData.GetDesignFelder

            DatenEmpfänger.SetField("quatero.DetailDatensatzNr", intCurLineDetails)

            Dim RecDat As DataRow
            Dim tmpDataCol As DataColumn
            RecDat = GetCurrentDetailRow()
            If Not IsNothing(RecDat) Then

                For Each tmpDataCol In DetailDaten.Tables(0).Columns
                    If tmpDataCol.ColumnName <> "ParentID" AndAlso tmpDataCol.ColumnName <> "Zeitmarke" AndAlso tmpDataCol.ColumnName <> "Zeitstempel" Then
                        ' A DBNull is replaced by DesignData's default value for that column.
                        If IsDBNull(RecDat.Item(tmpDataCol.ColumnName)) Then
                            DatenEmpfänger.SetField(tmpDataCol.ColumnName, DesignData.Field_GetDefaultWert(tmpDataCol))

                        Else
                            ' DateTime columns that the design declares as Date are sent as
                            ' dd.MM.yyyy strings, and every other value is sent unchanged.
                            If tmpDataCol.DataType.Name = "DateTime" AndAlso DesignData.Field_DesignType(tmpDataCol.ColumnName) = LlFieldType.Date Then
                                DatenEmpfänger.SetField(tmpDataCol.ColumnName, Format(RecDat.Item(tmpDataCol.ColumnName), "dd.MM.yyyy"))
                            Else
                                DatenEmpfänger.SetField(tmpDataCol.ColumnName, RecDat.Item(tmpDataCol.ColumnName))
                            End If
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the clsDruckDatenEmpfänger overload, so overrides of that overload also handle
    ''' this receiver type.
    ''' </summary>
    Public Overridable Sub DruckfelderDefinieren(DatenEmpfänger As clsLLDruckDatenEmpfänger, DesignModus As Boolean)
        DruckfelderDefinieren(DirectCast(DatenEmpfänger, clsDruckDatenEmpfänger), DesignModus)
    End Sub

    ''' <summary>
    ''' Returns Nothing when there is no detail data or the cursor is outside the rows, which is the
    ''' case at -1 before the first NextDetailsatz or after it has moved past the end.
    ''' </summary>
    Public Overridable Function GetCurrentDetailRow() As DataRow
        If Not IsNothing(DetailDaten) AndAlso intCurLineDetails >= 0 AndAlso intCurLineDetails < DetailDaten.Tables(0).Rows.Count Then
            Return DetailDaten.Tables(0).Rows(intCurLineDetails)
        End If
        Return Nothing
    End Function

    Public Overridable Sub DruckfelderLeerSetzen(DatenEmpfänger As clsLLDruckDatenEmpfänger)
    End Sub

    ''' <summary>
    ''' Captured once when the provider is created and used for the Uhrzeit file-name variables
    ''' until it is set again.
    ''' </summary>
    Public Property Uhrzeit As Date = Date.Now

End Class
