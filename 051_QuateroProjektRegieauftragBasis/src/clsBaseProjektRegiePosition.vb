' Models one position of a project or Regie order as a bindable object that raises PropertyChanged
' whenever a value is set. A position can be an article line, a package start, a package member, a
' hierarchy level or a text line. Quantities, prices and VAT-split calculation details are stored
' in fields and in a keyed collection. Package totals, inherited Alternativ/Eventual/Ignorieren
' flags and hierarchy neighbours are worked out on demand by walking ParentPos,
' PrevPosition/NextPosition and the parent position collection. Article data comes in through the
' article search, and stock and planned quantities are read from the database. Positions go out as
' XRechnung check messages and as XML POSITION nodes, and many overridable members are empty hooks
' that derived position classes fill in.
Option Compare Text
Imports Quatero.Artikel.Suchen
Imports System.Xml
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Datentypen
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Basis.Datenbank

''' <summary>
''' Option Compare Text above makes every string = and &lt;&gt; in this class case-insensitive. The
''' HKZ, BestellNummer, OZ and short-text comparisons below therefore treat "ab" and "AB" as equal.
''' </summary>
Public Class clsBaseProjektRegiePosition
    Inherits clsBasePosition

    ''' <summary>
    ''' Announces several changed properties at once, one PropertyChanged(Name) each.
    ''' </summary>
    Public Overloads Sub PropertyChanged(ByVal ParamArray Names() As String)
        ' Raises one notification per name, in the order given. A call with no names raises
        ' nothing.
        For Each Name As String In Names
            PropertyChanged(Name)
        Next
    End Sub

    'Nicht über den Property Changed gebundene Daten
    Public dblLohnMinutenEigen As Double
    Public dblLohnMinutenFremd As Double
    ''' <summary>
    ''' Only read in this class, so the base VorgangArt returns 0 unless a derived class overrides
    ''' the property. The value decides which search module GetArtikelSuchSatz uses.
    ''' </summary>
    Private _VorgangArt As Byte = 0
    ''' <summary>
    ''' Like most setters here, this one stores and notifies without comparing old and new values,
    ''' so assigning the same value still raises PropertyChanged. Menge, PaketMenge, OZ, IsPaketPos,
    ''' Gemeinkosten and LohngebKosten are the ones that notify only on a real change.
    ''' </summary>
    Public Overridable Property LohnMinutenEigen() As Double
        Get
            Return dblLohnMinutenEigen
        End Get
        Set(ByVal Value As Double)
            dblLohnMinutenEigen = Value
            PropertyChanged("LohnMinutenEigen")
        End Set
    End Property
    Public Overridable Property LohnMinutenFremd() As Double
        Get
            Return dblLohnMinutenFremd
        End Get
        Set(ByVal Value As Double)
            dblLohnMinutenFremd = Value
            PropertyChanged("LohnMinutenFremd")
        End Set
    End Property
    ''' <summary>
    ''' GetArtikelSuchSatz maps 0 to the project module and 1 to the Regie module. Any other value
    ''' only shows a message box, and only when a debugger is attached.
    ''' </summary>
    Public Overridable ReadOnly Property VorgangArt() As Byte
        Get
            Return _VorgangArt
        End Get
    End Property

    Public Overridable ReadOnly Property LangtextWirdGedruckt() As Boolean
        Get
            ' Every row type except the free check position prints its long text.
            Return Zeilentyp <> AuftragPositionsarten.PositionsartFreieCheckposition

        End Get
    End Property

    Public intKennung As Integer
    Public Overridable Property Kennung() As Integer
        Get
            Return intKennung
        End Get
        Set(ByVal Value As Integer)
            intKennung = Value
            PropertyChanged("Kennung")
        End Set
    End Property
    ''' <summary>
    ''' Must be set before VerplanteMenge runs or before the XML export writes product or labour
    ''' data. Both read order settings, the order number or VAT rates through it without checking
    ''' for Nothing.
    ''' </summary>
    Private _ParentVorgang As IProjektRegieVorgang
    ''' <summary>
    ''' Übergeordneter Vorgang der Position (x-Seiten-Interface für Vorgänge), dass nur mit den wichtigsten Eigenschaften zur Verfügung gestellt wird
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property ParentVorgang() As IProjektRegieVorgang
        Get
            Return _ParentVorgang
        End Get
        Set(ByVal Value As IProjektRegieVorgang)
            _ParentVorgang = Value
        End Set
    End Property
    ''' <summary>
    ''' Empty here; derived position classes supply the actual copying.
    ''' </summary>
    Public Overridable Sub CopyToTemp(ByVal ASrc As clsBaseProjektRegiePosition)

    End Sub
    Public strAuftragNr As String
    ''' <summary>
    ''' Auftragsnummer der Position
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property AuftragNr() As String
        Get
            Return strAuftragNr
        End Get
        Set(ByVal Value As String)
            strAuftragNr = Value
            PropertyChanged("AuftragNr")
        End Set
    End Property
    Public intAuftragStatus As Integer
    ''' <summary>
    ''' Auftragsstatus des
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property AuftragStatus() As Integer
        Get
            Return intAuftragStatus
        End Get
        Set(ByVal Value As Integer)
            intAuftragStatus = Value
            PropertyChanged("AuftragStatus")
        End Set
    End Property
    Public strSonstKey As String
    ''' <summary>
    ''' Einfacher Primärschlüssel: uebergeordeter Auftrag+OZ (ohne Punkte, Leerzeichen etc.)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property SonstKey() As String
        Get
            Return strSonstKey
        End Get
        Set(ByVal Value As String)
            strSonstKey = Value
            PropertyChanged("SonstKey")
        End Set
    End Property
    Public intLfdZaehler As Integer
    ''' <summary>
    ''' Durchnummerierung aller Positionen innerhalb des Auftrages 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property LfdZaehler() As Integer
        Get
            Return intLfdZaehler
        End Get
        Set(ByVal Value As Integer)
            intLfdZaehler = Value
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    ''' <summary>
    ''' Always False in this class; derived classes that represent sub-positions override it.
    ''' </summary>
    Public Overridable ReadOnly Property IsUnterPos() As Boolean
        Get
            Return False
        End Get
    End Property
    Public dblPara35Anteil As Double
    Public Overridable Property Para35Anteil() As Double
        Get
            Return dblPara35Anteil
        End Get
        Set(ByVal Value As Double)
            dblPara35Anteil = Value
            PropertyChanged("Para35Anteil")
        End Set
    End Property

    ''' <summary>
    ''' Any position class that does not override this method throws a plain Exception when its key
    ''' is requested, so each concrete type must provide its own key.
    ''' </summary>
    Public Overridable Function PositionPK() As String
        Throw New Exception("Func muss in Basisklasse definiert werden")
    End Function

    Private datImHintergrundAktualisiert As Date
    Public Property ImHintergrundAktualisiert() As Date
        Get
            Return datImHintergrundAktualisiert
        End Get
        Set(ByVal value As Date)
            datImHintergrundAktualisiert = value
            PropertyChanged("ImHintergrundAktualisiert")
        End Set
    End Property
    ''' <summary>
    ''' Starts as True, so a new position counts as needing calculation on first use (PaketEP checks
    ''' it). It is Friend, so code in the same assembly can reset the field directly without
    ''' propagation or notification.
    ''' </summary>
    Friend blnNeuKalkulieren As Boolean = True
    Public Property NeuKalkulieren() As Boolean
        Get
            Return blnNeuKalkulieren
        End Get
        Set(ByVal value As Boolean)
            ' Propagates a change up the ParentPos chain. Each parent's own setter repeats the
            ' comparison, so propagation stops at the first ancestor that already holds the value.
            ' Example: setting False on a grandchild whose parent is True but whose grandparent is
            ' already False updates only the parent. Notification is raised even when the value
            ' did not change.
            If blnNeuKalkulieren <> value Then
                blnNeuKalkulieren = value
                If ParentPos IsNot Nothing Then ParentPos.NeuKalkulieren = value
            End If
            PropertyChanged("NeuKalkulieren")
        End Set
    End Property
    Private blnKalkulationLäuft As Boolean = False
    Public Property WirdKalkuliert() As Boolean
        Get
            Return blnKalkulationLäuft
        End Get
        Set(ByVal value As Boolean)
            blnKalkulationLäuft = value
            PropertyChanged("WirdKalkuliert")
        End Set
    End Property
    Private blnOhneBerechnung As Boolean
    Public Overridable Property OhneBerechnung() As Boolean
        Get
            Return blnOhneBerechnung
        End Get
        Set(ByVal Value As Boolean)
            blnOhneBerechnung = Value
            PropertyChanged("OhneBerechnung")
        End Set
    End Property
    Private blnAlternativ As Boolean
    Public Overridable Property Alternativ() As Boolean
        Get
            Return blnAlternativ
        End Get
        Set(ByVal Value As Boolean)
            blnAlternativ = Value
            PropertyChanged("Alternativ")
        End Set
    End Property
    Private blnEventual As Boolean
    Public Overridable Property Eventual() As Boolean
        Get
            Return blnEventual
        End Get
        Set(ByVal Value As Boolean)
            blnEventual = Value
            PropertyChanged("Eventual")
        End Set
    End Property
    Private blnIgnorieren As Boolean
    Public Overridable Property Ignorieren() As Boolean
        Get
            Return blnIgnorieren
        End Get
        Set(ByVal Value As Boolean)
            blnIgnorieren = Value
            PropertyChanged("Ignorieren")
        End Set
    End Property
    Private blnPauschal As Boolean
    Public Overridable Property Pauschal() As Boolean
        Get
            Return blnPauschal
        End Get
        Set(ByVal Value As Boolean)
            blnPauschal = Value
            PropertyChanged("Pauschal", False)
        End Set
    End Property

    ''' <summary>
    ''' Counts how many enclosing levels mark this position as alternative; the position's own flag
    ''' is not counted. A package member (not the start) gets 1 if its package start is Alternativ.
    ''' Then the direct parent adds 1 if flagged, plus its own inherited count, recursively up the
    ''' chain. Example: no package, parent Alternativ, grandparent Alternativ, great-grandparent
    ''' not: 1 + (1 + 0) = 2.
    ''' </summary>
    Public ReadOnly Property AnzahlGeerbtAlternativ() As Integer
        Get
            Dim Elternpos As clsBaseProjektRegiePosition = ParentPos
            AnzahlGeerbtAlternativ = 0
            If IsPaketPos AndAlso Not IsPaketAnfang AndAlso PaketAnfang IsNot Nothing AndAlso _
                PaketAnfang.Alternativ Then
                AnzahlGeerbtAlternativ += 1
            End If
            If Elternpos IsNot Nothing Then
                If Elternpos.Alternativ Then AnzahlGeerbtAlternativ += 1
                AnzahlGeerbtAlternativ += Elternpos.AnzahlGeerbtAlternativ
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same counting scheme as AnzahlGeerbtAlternativ, applied to the Eventual flag of the package
    ''' start and the ParentPos chain.
    ''' </summary>
    Public ReadOnly Property AnzahlGeerbtEventual() As Integer
        Get
            Dim Elternpos As clsBaseProjektRegiePosition = ParentPos
            AnzahlGeerbtEventual = 0
            If IsPaketPos AndAlso Not IsPaketAnfang AndAlso PaketAnfang IsNot Nothing AndAlso _
                PaketAnfang.Eventual Then
                AnzahlGeerbtEventual += 1
            End If

            If Elternpos IsNot Nothing Then
                If Elternpos.Eventual Then AnzahlGeerbtEventual += 1
                AnzahlGeerbtEventual += Elternpos.AnzahlGeerbtEventual
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same counting scheme as AnzahlGeerbtAlternativ, applied to the Ignorieren flag.
    ''' </summary>
    Public ReadOnly Property AnzahlGeerbtIgnorieren() As Integer
        Get
            Dim Elternpos As clsBaseProjektRegiePosition = ParentPos
            AnzahlGeerbtIgnorieren = 0
            If IsPaketPos AndAlso Not IsPaketAnfang AndAlso PaketAnfang IsNot Nothing AndAlso _
                PaketAnfang.Ignorieren Then
                AnzahlGeerbtIgnorieren += 1
            End If
            If Elternpos IsNot Nothing Then
                If Elternpos.Ignorieren Then AnzahlGeerbtIgnorieren += 1
                AnzahlGeerbtIgnorieren += Elternpos.AnzahlGeerbtIgnorieren
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same counting scheme as AnzahlGeerbtAlternativ, applied to the OhneBerechnung flag.
    ''' </summary>
    Public ReadOnly Property AnzahlGeerbtOhneBerechnung() As Integer
        Get
            Dim Elternpos As clsBaseProjektRegiePosition = ParentPos
            AnzahlGeerbtOhneBerechnung = 0
            If IsPaketPos AndAlso Not IsPaketAnfang AndAlso PaketAnfang IsNot Nothing AndAlso _
                PaketAnfang.OhneBerechnung Then
                AnzahlGeerbtOhneBerechnung += 1
            End If
            If Elternpos IsNot Nothing Then
                If Elternpos.OhneBerechnung Then AnzahlGeerbtOhneBerechnung += 1
                AnzahlGeerbtOhneBerechnung += Elternpos.AnzahlGeerbtOhneBerechnung
            End If
        End Get
    End Property
    ''' <summary>
    ''' True if the position is flagged itself or any package start or ancestor is flagged.
    ''' InXRechnungExportieren relies on these three checks.
    ''' </summary>
    Public Function AlternativAuchGeerbt() As Boolean
        Return Alternativ OrElse AnzahlGeerbtAlternativ > 0
    End Function
    Public Function EventualAuchGeerbt() As Boolean
        Return Eventual OrElse AnzahlGeerbtEventual > 0
    End Function
    Public Function IgnorierenAuchGeerbt() As Boolean
        Return Ignorieren OrElse AnzahlGeerbtIgnorieren > 0
    End Function

    Public Overridable Sub ReadFromArtikelSuche(ByVal objSource As Artikel.Suchen.Suche)

    End Sub
    ''' <summary>
    ''' Raised only while ReadFromArtikelSuche runs ReadFromArtikel, so overriding implementations
    ''' can tell an article import from a user edit and leave the quantity untouched.
    ''' </summary>
    Protected blnKeineMengenÄnderung As Boolean = False
    ''' <summary>
    ''' Cached result of GetArtikelSuchSatz, bound to the HKZ and BestellNummer it was found for.
    ''' </summary>
    Private objArtikel As ArtikelSuchSatz = Nothing
    Public Function GetArtikelSuchSatz() As ArtikelSuchSatz
        Dim ArtikelSuche As New Suche
        ' Searches again only when nothing is cached yet or when HKZ or BestellNummer have changed
        ' since the cached record was read. Because of Option Compare Text, a change only in
        ' letter case does not trigger a new search.
        If objArtikel Is Nothing OrElse objArtikel.HKZ <> HKZ OrElse objArtikel.BestellNr <> BestellNummer Then
            If VorgangArt = 0 Then
                ArtikelSuche.AufrufVonModul = ArtikelSuchenStored.eAufrufModule.Projekt
            ElseIf VorgangArt = 1 Then
                ArtikelSuche.AufrufVonModul = ArtikelSuchenStored.eAufrufModule.Regie
            Else
                If Debugger.IsAttached Then MsgBox("Ungültige Vorgangart übergeben")
            End If
            ArtikelSuche.SuchIndex = Quatero.Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            ArtikelSuche.HKZ = HKZ
            ArtikelSuche.Suchbegriff = BestellNummer
            ArtikelSuche.PreisPerBeruecksichtigen = True
            ArtikelSuche.LangTextLesen = True
            ArtikelSuche.RohstoffeLesen = True 'Für Listenpreiskalkulation
            ArtikelSuche.MitKupfer = False
            ' Uses the Exakt direction, unlike the Naechster direction in
            ' ReadFromArtikelAlleHändler, and the result is not checked again. If nothing is
            ' found, objArtikel stays Nothing and the next call searches anew.
            ArtikelSuche.Suchart = ArtikelSuchenStored.enumSuchRichtung.Exakt
            ArtikelSuche.StartSatzSuche()
            objArtikel = ArtikelSuche.ArtikelSatz
        End If
        Return objArtikel
    End Function
    ''' <summary>
    ''' Pulls the sub-article, file-link and raw-material collections out of the search object,
    ''' leaving each one Nothing when the search did not load it. It then hands everything to the
    ''' seven-argument ReadFromArtikel.
    ''' </summary>
    Public Overridable Sub ReadFromArtikelSuche(ByVal objSource As Artikel.Suchen.Suche, ByVal KurztextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
        Dim UnterArtikel As Microsoft.VisualBasic.Collection = Nothing
        Dim Dateilink As Microsoft.VisualBasic.Collection = Nothing
        Dim Rohstoffe As Microsoft.VisualBasic.Collection = Nothing
        If objSource.UnterArtikel IsNot Nothing Then UnterArtikel = objSource.UnterArtikel.colUnterArtikel
        If objSource.DateiLinks IsNot Nothing Then Dateilink = objSource.DateiLinks.colArtikel_Bilder
        If objSource.Rohstoffe IsNot Nothing Then Rohstoffe = objSource.Rohstoffe.colArtikel_Rohstoffe

        ' The flag is set before the import and cleared afterwards without a Finally block, so an
        ' exception thrown by ReadFromArtikel leaves it set to True.
        blnKeineMengenÄnderung = True
        ReadFromArtikel(objSource.ArtikelSatz, UnterArtikel, Dateilink, Rohstoffe,
                        KurztextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
        blnKeineMengenÄnderung = False
    End Sub

    ''' <summary>
    ''' Looks the article up first at the given dealer and then, if needed, at every dealer in the
    ''' dealer table. The first exact HKZ/BestellNr match is imported through ReadFromArtikelSuche.
    ''' If no dealer has the article, nothing is imported and no error is raised.
    ''' </summary>
    Public Overridable Sub ReadFromArtikelAlleHändler(ByVal HKZ As String, ByVal BestellNr As String, ByVal KurztextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
        Dim ArtikelSuche As New Suche
        ArtikelSuche.AufrufVonModul = ArtikelSuchenStored.eAufrufModule.Regie
        ArtikelSuche.HKZ = HKZ
        ArtikelSuche.SuchIndex = Quatero.Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
        ArtikelSuche.LangTextLesen = True
        ArtikelSuche.RohstoffeLesen = True 'Für Listenpreiskalkulation
        ArtikelSuche.MitKupfer = False
        ArtikelSuche.Suchbegriff = BestellNr
        ' The Naechster direction can return a neighbouring article when no exact match exists,
        ' which is why the checks below compare HKZ and BestellNr with the requested values.
        ArtikelSuche.Suchart = ArtikelSuchenStored.enumSuchRichtung.Naechster
        ArtikelSuche.PreisPerBeruecksichtigen = True
        ArtikelSuche.StartSatzSuche()
        If ArtikelSuche.ArtikelSatz IsNot Nothing AndAlso ArtikelSuche.AnzahlSaetze > 0 AndAlso _
         ArtikelSuche.ArtikelSatz.HKZ = HKZ AndAlso _
         ArtikelSuche.ArtikelSatz.BestellNr = BestellNr Then
            ReadFromArtikelSuche(ArtikelSuche, KurztextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
        Else
            ' Fallback: the dealer table is loaded and the same search object is reused, with only
            ' HKZ changed per dealer. The given dealer is among the rows and is simply searched
            ' again.
            Dim DB As New Quatero.Basis.DataSets.tblHaendlerTableAdapters.HändlerTableAdapter
            Dim tblHaendlerMS As Quatero.Basis.DataSets.tblHaendler.HändlerDataTable = DB.GetData()
            For Each R As Quatero.Basis.DataSets.tblHaendler.HändlerRow In tblHaendlerMS.Rows
                ArtikelSuche.HKZ = R.Nummer
                ArtikelSuche.StartSatzSuche()
                If ArtikelSuche.ArtikelSatz IsNot Nothing AndAlso ArtikelSuche.AnzahlSaetze > 0 AndAlso _
                    ArtikelSuche.ArtikelSatz.HKZ = R.Nummer AndAlso _
                    ArtikelSuche.ArtikelSatz.BestellNr = BestellNr Then
                    ReadFromArtikelSuche(ArtikelSuche, KurztextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
                    ' Stops at the first dealer in table order that carries the article, so only
                    ' one dealer's data is ever imported.
                    Exit For
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Overload without file links; forwards to the full overload with Dateilinks set to Nothing.
    ''' </summary>
    Public Overridable Sub ReadFromArtikel(ByVal objSource As ArtikelSuchSatz, ByVal Unterartikel As Microsoft.VisualBasic.Collection, ByVal Rohstoffe As Microsoft.VisualBasic.Collection, ByVal KurzTextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
        ReadFromArtikel(objSource, Unterartikel, Nothing, Rohstoffe, KurzTextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
    End Sub
    ''' <summary>
    ''' Empty in this class; derived positions copy the article record into their own fields.
    ''' </summary>
    Public Overridable Sub ReadFromArtikel(ByVal objSource As ArtikelSuchSatz, ByVal Unterartikel As Microsoft.VisualBasic.Collection, ByVal Dateilinks As Microsoft.VisualBasic.Collection, ByVal Rohstoffe As Microsoft.VisualBasic.Collection, ByVal KurzTextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
    End Sub

    Public Overridable Sub RestoreUndoCopy()

    End Sub
    Public Overridable Sub CreateUndoCopy()

    End Sub
    Public Overridable Sub DeleteUndoCopy()

    End Sub

    Public Overridable Property ParentPos() As clsBaseProjektRegiePosition
    Public Overridable Property Zeilentyp() As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten
    Public Overridable Property IsPaketAnfang() As Boolean
    Public Overridable Property IsPaketEnde() As Boolean
    Public Overridable ReadOnly Property PaketOhneEinzelartikel() As Boolean
    ''' <summary>
    ''' Finds the package end that belongs to this package start or member. It scans the parent
    ''' collection forward from this position's own index and returns the first position whose
    ''' IsPaketEnde is set, so a position marked as package end returns itself. It returns Nothing
    ''' for positions outside packages or when no end follows.
    ''' </summary>
    Public ReadOnly Property PaketEnde() As clsBaseProjektRegiePosition
        Get
            If IsPaketPos OrElse IsPaketAnfang Then
                Dim i As Integer
                For i = CInt(ParentPositionCollection.IndexOf(Me)) To CInt(ParentPositionCollection.Count - 1)
                    Dim objPos As clsBaseProjektRegiePosition
                    ' Uses Items directly when the parent collection is a
                    ' clsBasePositionCollection; otherwise it falls back to the ElementAt
                    ' extension for element access.
                    If TypeOf ParentPositionCollection Is clsBasePositionCollection Then
                        objPos = CType(ParentPositionCollection.Items(i), clsBaseProjektRegiePosition)
                    Else
                        objPos = CType(ParentPositionCollection.ElementAt(i), clsBaseProjektRegiePosition)
                    End If
                    If objPos.IsPaketEnde Then Return CType(objPos, clsBaseProjektRegiePosition)
                Next
            End If
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property HatWarnungen() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable ReadOnly Property HatFehler() As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Raw quantity entered for the position; the setter notifies only when the value actually
    ''' changes.
    ''' </summary>
    Public dblMenge As Double = 0
    Public Overridable Property Menge() As Double
        Get
            Return dblMenge
        End Get
        Set(ByVal Value As Double)
            If dblMenge <> Value Then
                dblMenge = Value
                PropertyChanged("Menge")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shadows the base member and maps straight onto Menge. Menge's own notification fires only on
    ''' change, but AktAnzeigeMenge is announced on every assignment.
    ''' </summary>
    Public Overridable Shadows Property AktAnzeigeMenge() As Double
        Get
            Return Menge
        End Get
        Set(ByVal Value As Double)
            If Menge <> Value Then Menge = Value
            PropertyChanged("AktAnzeigeMenge")
        End Set
    End Property
    ''' <summary>
    ''' For package members (not the start), the quantity is scaled by the package quantity.
    ''' Example: PaketMenge 3 and Menge 2 give 6. Package starts and ordinary positions return Menge
    ''' unchanged.
    ''' </summary>
    Public Overridable ReadOnly Property MengeAusmultipliziert() As Double
        Get
            If IsPaketAnfang Then
                Return Menge
            ElseIf IsPaketPos Then
                Return PaketMenge * Menge
            Else
                Return Menge
            End If
        End Get
    End Property
    ''' <summary>
    ''' Scales by the package start's displayed quantity rather than by PaketMenge. Example: start
    ''' 4, member 2.5 gives 10. A member needs a package start above it, because PaketAnfang is used
    ''' here without a Nothing check.
    ''' </summary>
    Public Overridable ReadOnly Property AktAnzeigeMengeAusmultipliziert() As Double
        Get
            If IsPaketPos AndAlso Not IsPaketAnfang Then
                Return PaketAnfang.AktAnzeigeMenge * AktAnzeigeMenge
            Else
                Return AktAnzeigeMenge
            End If

        End Get
    End Property
    Public dblPaketMenge As Double = 0
    Public Overridable Property PaketMenge() As Double
        Get
            Return dblPaketMenge
        End Get
        Set(ByVal Value As Double)
            ' The two multiplied quantities depend on the package quantity, so their bindings are
            ' refreshed in the same step.
            If dblPaketMenge <> Value Then
                dblPaketMenge = Value
                PropertyChanged("PaketMenge")

                'Abhängige auch aktualiseren
                PropertyChanged("MengeAusmultipliziert")
                PropertyChanged("AktAnzeigeMengeAusmultipliziert")
            End If
        End Set
    End Property
    Public strOZ As String = ""
    Protected blnOZFormatieren As Boolean = True
    Public Overridable Property OZ() As String
        Get
            Return strOZ
        End Get
        Set(ByVal Value As String)
            ' Only a real change refreshes the XRechnung messages, because an empty or duplicate
            ' OZ is what those checks report.
            If strOZ <> Value Then
                strOZ = Value
                PropertyChanged("OZ")

                'XRechnungsmeldungen aktualisieren
                RefreshXRechnungMeldungen()
            End If
        End Set
    End Property
    Public strOZFormatiert As String = ""
    Public Overridable Property OZFormatiert() As String
        Get
            Return strOZFormatiert
        End Get
        Set(ByVal Value As String)
            strOZFormatiert = Value
            PropertyChanged("OZFormatiert")
        End Set
    End Property
    ''' <summary>
    ''' Stores without raising PropertyChanged, so bound views do not see changes to this value
    ''' until something else refreshes them.
    ''' </summary>
    Public Overridable Property Arbeitseinheiten() As Double
        Get
            Return dblArbeitseinheiten
        End Get
        Set(ByVal Value As Double)
            dblArbeitseinheiten = Value
        End Set
    End Property
    Public dblArbeitseinheiten As Double
    Public dblLohnminuten As Double
    Public Overridable Property Lohnminuten() As Double
        Get
            Return dblLohnminuten
        End Get
        Set(ByVal Value As Double)
            dblLohnminuten = Value
            PropertyChanged("Lohnminuten")
        End Set
    End Property
    Public strEinheit As String = ""
    Public Overridable Property Einheit() As String
        Get
            Return strEinheit
        End Get
        Set(ByVal Value As String)
            strEinheit = Value
            PropertyChanged("Einheit")
        End Set
    End Property
    ''' <summary>
    ''' VAT identifier of the position, defaulting to 1. ParentVorgang.GetMWSTSatz turns it into a
    ''' rate during XML export.
    ''' </summary>
    Protected bytMWSTID As Byte = 1
    Public Overridable Property MWSTID() As Byte
        Get
            Return bytMWSTID
        End Get
        Set(ByVal Value As Byte)
            bytMWSTID = Value
            PropertyChanged("MWSTID")
        End Set
    End Property
    Private blnIsPaketPos As Boolean
    Public Overridable Property IsPaketPos() As Boolean
        Get
            Return blnIsPaketPos
        End Get
        Set(ByVal Value As Boolean)
            If blnIsPaketPos <> Value Then
                blnIsPaketPos = Value
                PropertyChanged("IsPaketPos", False)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Integer view of Zeilentyp for binding and export. The setter casts any integer to the enum
    ''' without checking whether it is defined, and XMLExportProperty leaves Zeilentyp itself out of
    ''' the export.
    ''' </summary>
    Public Property ZeilentypInteger() As Integer
        Get
            Return CInt(Zeilentyp)
        End Get
        Set(ByVal Value As Integer)
            Zeilentyp = CType(Value, AuftragPositionsarten)
            PropertyChanged("ZeilentypInteger")
        End Set
    End Property

    ''' <summary>
    ''' Only non-hierarchy rows carry their own price.
    ''' </summary>
    Public Overridable Function IsPositionMitPreis() As Boolean
        Return Not IsHierarchiestufe
    End Function
    ''' <summary>
    ''' A row is a hierarchy level when its row type ranks above level 0 in the shared hierarchy
    ''' table.
    ''' </summary>
    Public Overrides ReadOnly Property IsHierarchiestufe() As Boolean
        Get
            Return HierarchieHöher(0)
        End Get
    End Property
    ''' <summary>
    ''' Delegates to the shared ZeilentypAnpassen helper, using this row's type code.
    ''' </summary>
    Public Overridable Function HStufe() As Integer
        Return Quatero.Basis.evrovanProjektauftrag.ZeilentypAnpassen(CInt(Zeilentyp))
    End Function
    ''' <summary>
    ''' The Hierarchie* comparison functions are declared without a return type, so they return
    ''' Object. Callers such as the While loops in NextHierarchiestufe rely on implicit conversion
    ''' to Boolean.
    ''' </summary>
    Public Function HierarchieHöher(ByVal HöherAls As Integer)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöher(CInt(Zeilentyp), HöherAls)
    End Function
    Public Function HierarchieHöherGleich(ByVal HöherAls As Integer)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöherGleich(CInt(Zeilentyp), HöherAls)
    End Function
    ''' <summary>
    ''' The clsBasePosition overloads return False for positions of any other class. For matching
    ''' positions they call the clsBaseProjektRegiePosition overload, which overload resolution
    ''' picks because PP has the more specific type.
    ''' </summary>
    Public Function HierarchieHöherGleich(ByVal HöherAls As clsBasePosition)
        Dim PP As clsBaseProjektRegiePosition = TryCast(HöherAls, clsBaseProjektRegiePosition)
        If PP IsNot Nothing Then
            Return HierarchieHöherGleich(PP)
        Else
            Return False
        End If
    End Function
    Public Function HierarchieKleiner(ByVal HöherAls As clsBasePosition)
        Dim PP As clsBaseProjektRegiePosition = TryCast(HöherAls, clsBaseProjektRegiePosition)
        If PP IsNot Nothing Then
            Return HierarchieKleiner(PP)
        Else
            Return False
        End If
    End Function
    Public Function HierarchieKleiner(ByVal KleinerAls As Integer)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleiner(CInt(Zeilentyp), KleinerAls)
    End Function
    Public Function HierarchieKleinerGleich(ByVal HöherAls As clsBasePosition)
        Dim PP As clsBaseProjektRegiePosition = TryCast(HöherAls, clsBaseProjektRegiePosition)
        If PP IsNot Nothing Then
            Return HierarchieKleinerGleich(PP)
        Else
            Return False
        End If
    End Function
    Public Function HierarchieKleinerGleich(ByVal KleinerAls As Integer)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleinerGleich(CInt(Zeilentyp), KleinerAls)
    End Function
    Public Function HierarchieGleich(ByVal HöherAls As clsBasePosition)
        Dim PP As clsBaseProjektRegiePosition = TryCast(HöherAls, clsBaseProjektRegiePosition)
        If PP IsNot Nothing Then
            Return HierarchieGleich(PP)
        Else
            Return False
        End If
    End Function
    Public Function HierarchieGleich(ByVal Gleich As Integer)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieGleich(CInt(Zeilentyp), Gleich)
    End Function
    Public Function HierarchieHöher(ByVal HöherAls As clsBasePosition)
        Dim PP As clsBaseProjektRegiePosition = TryCast(HöherAls, clsBaseProjektRegiePosition)
        If PP IsNot Nothing Then
            Return HierarchieHöher(PP)
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Overloads taking a position or an AuftragPositionsarten value both compare this row's type
    ''' code with the other type code through the shared hierarchy helpers.
    ''' </summary>
    Public Function HierarchieHöher(ByVal HöherAls As clsBaseProjektRegiePosition)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöher(CInt(Zeilentyp), CInt(HöherAls.Zeilentyp))
    End Function
    Public Function HierarchieHöher(ByVal HöherAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöher(CInt(Zeilentyp), CInt(HöherAls))
    End Function
    Public Function HierarchieHöherGleich(ByVal HöherAls As clsBaseProjektRegiePosition)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöherGleich(CInt(Zeilentyp), CInt(HöherAls.Zeilentyp))
    End Function
    Public Function HierarchieHöherGleich(ByVal HöherAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieHöherGleich(CInt(Zeilentyp), CInt(HöherAls))
    End Function
    Public Function HierarchieKleiner(ByVal KleinerAls As clsBaseProjektRegiePosition)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleiner(CInt(Zeilentyp), CInt(KleinerAls.Zeilentyp))
    End Function
    Public Function HierarchieKleiner(ByVal KleinerAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleiner(CInt(Zeilentyp), CInt(KleinerAls))
    End Function
    Public Function HierarchieKleinerGleich(ByVal KleinerAls As clsBaseProjektRegiePosition)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleinerGleich(CInt(Zeilentyp), CInt(KleinerAls.Zeilentyp))
    End Function
    Public Function HierarchieKleinerGleich(ByVal KleinerAls As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieKleinerGleich(CInt(Zeilentyp), CInt(KleinerAls))
    End Function
    Public Function HierarchieGleich(ByVal Gleich As clsBaseProjektRegiePosition)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieGleich(CInt(Zeilentyp), CInt(Gleich.Zeilentyp))
    End Function
    Public Function HierarchieGleich(ByVal Gleich As Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten)
        Return Quatero.Basis.evrovanProjektauftrag.HierarchieGleich(CInt(Zeilentyp), CInt(Gleich))
    End Function

    ''' <summary>
    ''' Separate from the keyed detail collection and set only from outside.
    ''' </summary>
    Private objMittelwertKalkDetails As clsKalkulationDetails
    ''' <summary>
    ''' Calculation details keyed by a prefix letter plus a VAT id, for example "G0" or "A2". Each
    ''' value is an array {VAT id, clsKalkulationDetails, prefix}. The "G" entries are used by
    ''' KalkDetails and KalkDetails_NachMWST, "A" by the Alternativ properties, "V" by the Eventual
    ''' properties, and "P" by the default indexer. VB Collection keys compare without regard to
    ''' case.
    ''' </summary>
    Protected objKalkDetailsCol As New Microsoft.VisualBasic.Collection
    Public Property MittelwertKalkDetails() As clsKalkulationDetails
        Get
            Return objMittelwertKalkDetails
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            objMittelwertKalkDetails = Value
            PropertyChanged("MittelwertKalkDetails")
        End Set
    End Property
    ''' <summary>
    ''' The "G" entry with VAT id 0 holds the overall calculation; the per-VAT entries use ids from
    ''' 1 upwards.
    ''' </summary>
    Public Property KalkDetails() As clsKalkulationDetails
        Get
            Return GetKalkDetails("G", 0)
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            SetKalkDetails("G", 0, Value)
            PropertyChanged("KalkDetails")
        End Set
    End Property

    ''' <summary>
    ''' True when a hierarchy level, package start or position with sub-positions has more than one
    ''' VAT group. It reads the cached list as it stands, so it stays False until
    ''' ListeKalkDetails_NachMWST has been built.
    ''' </summary>
    Public ReadOnly Property MWSTMixedArtikel() As Boolean
        Get
            If (IsHierarchiestufe OrElse IsPaketAnfang OrElse HatUnterPos) AndAlso _
                objListeKalkDetails_NachMWST IsNot Nothing Then
                Return objListeKalkDetails_NachMWST.Count > 1
            Else
                Return False
            End If

        End Get
    End Property

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks>Bei XAML keinen .ToList verwenden, sonst reagieren Wechsel im PropertyGrid der Args <see cref="clsBaseProjektRegiePosition.MWSTMixedArtikel"/> nicht und es werden auch nicht die aktuellen Detailinfos upgedatet </remarks>
    Private objListeKalkDetails_NachMWST As System.Collections.ObjectModel.ObservableCollection(Of clsKalkulationDetails)
    ''' <summary>
    ''' Lazily builds an observable list of the per-VAT "G" details for grouping rows, for WPF
    ''' binding. Rows that are not hierarchy levels, package starts or holders of sub-positions get
    ''' the list as it stands, which is Nothing if it was never built.
    ''' </summary>
    Public ReadOnly Property ListeKalkDetails_NachMWST() As System.Collections.ObjectModel.ObservableCollection(Of clsKalkulationDetails)
        Get

            ' The double negation reduces to IsHierarchiestufe OrElse IsPaketAnfang OrElse
            ' HatUnterPos.
            If Not (Not IsHierarchiestufe AndAlso Not IsPaketAnfang) OrElse _
                HatUnterPos Then
                If objListeKalkDetails_NachMWST Is Nothing Then
                    objListeKalkDetails_NachMWST = New System.Collections.ObjectModel.ObservableCollection(Of clsKalkulationDetails)
                End If
                ' Filled only while empty. Details stored with SetKalkDetails after the first fill
                ' do not show up here until the list is cleared.
                If objListeKalkDetails_NachMWST.Count = 0 Then
                    For Each K In objKalkDetailsCol
                        ' Skips the id-0 total and every non-"G" prefix, so the list holds exactly
                        ' one entry per VAT id.
                        If K(0) > 0 Then
                            If K(2) = "G" Then
                                ' If adding throws, the add is repeated through the WPF
                                ' application dispatcher when an application object exists, and
                                ' directly otherwise. A second failure is not caught.
                                Try
                                    Dim KD As clsKalkulationDetails = CType(K(1), clsKalkulationDetails)
                                    Debug.Print(KD.MWSTID)
                                    objListeKalkDetails_NachMWST.Add(CType(K(1), clsKalkulationDetails))
                                Catch ex As Exception
                                    If System.Windows.Application.Current IsNot Nothing Then
                                        System.Windows.Application.Current.Dispatcher.Invoke(Sub() objListeKalkDetails_NachMWST.Add(CType(K(1), clsKalkulationDetails)))

                                    Else
                                        objListeKalkDetails_NachMWST.Add(CType(K(1), clsKalkulationDetails))
                                    End If
                                End Try
                            End If
                        End If
                    Next
                    ' MWSTMixedArtikel depends on the list's count, so it is announced once the
                    ' list has been filled.
                    PropertyChanged("MWSTMixedArtikel", False)
                End If
            End If
            Return objListeKalkDetails_NachMWST
        End Get
    End Property
    ''' <summary>
    ''' Default indexer for the "P" entries, keyed by a byte VAT id.
    ''' </summary>
    Default Public Property KalkDetailsPaketAnfangPos_NachMWST(ByVal MWSTID As Byte) As clsKalkulationDetails
        Get
            Return GetKalkDetails("P", MWSTID)
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            SetKalkDetails("P", MWSTID, Value)
        End Set
    End Property
    ''' <summary>
    ''' Counts how many VAT ids from 1 to MaxMWSTID have a "G" entry. Example: entries G1 and G3
    ''' with MaxMWSTID 3 give 2. A MaxMWSTID below 1 gives 0.
    ''' </summary>
    Public Function AnzahlMWSTAnteile(ByVal MaxMWSTID As Integer) As Integer
        Dim C As Integer = 0
        For i As Integer = 1 To MaxMWSTID
            If KalkDetails_NachMWST(i) IsNot Nothing Then C += 1
        Next
        Return C
    End Function

    ''' <summary>
    ''' Per-VAT access to the "G" entries. Unlike the list above, it always reflects the current
    ''' collection.
    ''' </summary>
    Public Property KalkDetails_NachMWST(ByVal MwSTID As Integer) As clsKalkulationDetails
        Get
            Return GetKalkDetails("G", MwSTID)
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            SetKalkDetails("G", MwSTID, Value)
            PropertyChanged("KalkDetails_NachMWST", False)
        End Set
    End Property
    Public Property KalkDetailsAlternativ_NachMWST(ByVal MwSTID As Integer) As clsKalkulationDetails
        Get
            Return GetKalkDetails("A", MwSTID)
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            SetKalkDetails("A", MwSTID, Value)
            PropertyChanged("KalkDetailsAlternativ_NachMWST", False)
        End Set
    End Property
    Public Property KalkDetailsEventual_NachMWST(ByVal MwSTID As Integer) As clsKalkulationDetails
        Get
            Return GetKalkDetails("V", MwSTID)
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            SetKalkDetails("V", MwSTID, Value)
            PropertyChanged("KalkDetailsEventual_NachMWST", False)
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing for a missing key. Any exception while reading the entry is also swallowed
    ''' and gives Nothing.
    ''' </summary>
    Public Function GetKalkDetails(ByVal Prefix As String, ByVal AMWSTID As Integer) As clsKalkulationDetails
        If objKalkDetailsCol.Contains(Prefix & AMWSTID.ToString) Then
            Try
                Return CType(objKalkDetailsCol(Prefix & AMWSTID.ToString)(1), clsKalkulationDetails)
            Catch ex As Exception
            End Try
        End If
        Return Nothing
    End Function

    Public dblGemeinkosten As Double
    Public dblLohngebKosten As Double
    ''' <summary>
    ''' Hierarchy levels derive this from their total calculation details and convert the stored
    ''' fraction to a percentage, for example 0.125 becomes 12.5, or 0 without details. Other rows
    ''' read the Gemeinkosten column of objRow when bound, with DBNull read as 0, and the field
    ''' otherwise.
    ''' </summary>
    Public Overridable Property Gemeinkosten() As Double
        Get
            If IsHierarchiestufe Then
                If KalkDetails IsNot Nothing Then
                    Return KalkDetails.GemeinkostenProzentSchnitt * 100
                Else
                    Return 0
                End If
            Else
                If objRow Is Nothing Then
                    Return dblGemeinkosten
                Else
                    Return UtilDouble.NZ(objRow("Gemeinkosten"), 0.0)
                End If
            End If

        End Get
        Set(ByVal Value As Double)
            ' Compares against the getter, so hierarchy levels compare against their derived
            ' average. Their value is never stored, yet a differing assignment still raises
            ' PropertyChanged.
            If Gemeinkosten <> Value Then
                If Not IsHierarchiestufe Then
                    If objRow Is Nothing Then
                        dblGemeinkosten = Value
                    Else
                        objRow("Gemeinkosten") = Value
                    End If
                End If
                PropertyChanged("Gemeinkosten")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same sourcing and storing rules as Gemeinkosten, applied to the LohngebKosten column, the
    ''' field, and LohnGebKostenProzentSchnitt.
    ''' </summary>
    Public Overridable Property LohngebKosten() As Double
        Get
            If IsHierarchiestufe Then
                If KalkDetails IsNot Nothing Then
                    Return KalkDetails.LohnGebKostenProzentSchnitt * 100
                Else
                    Return 0
                End If
            Else
                If objRow Is Nothing Then
                    Return dblLohngebKosten
                Else
                    Return UtilDouble.NZ(objRow("LohngebKosten"), 0.0)
                End If
            End If

        End Get
        Set(ByVal Value As Double)
            If LohngebKosten <> Value Then
                If Not IsHierarchiestufe Then
                    If objRow Is Nothing Then
                        dblLohngebKosten = Value
                    Else
                        objRow("LohngebKosten") = Value
                    End If
                End If
                PropertyChanged("LohngebKosten")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Keeps one entry per prefix and VAT id. Passing Nothing removes the entry, passing a
    ''' different object replaces it, and passing the object already stored does nothing. Example:
    ''' SetKalkDetails("G", 2, X) stores key "G2" and sets X.MWSTID to 2.
    ''' </summary>
    Public Sub SetKalkDetails(ByVal Prefix As String, ByVal AMWSTID As Integer, ByVal KalkD As clsKalkulationDetails)
        If objKalkDetailsCol.Contains(Prefix & AMWSTID.ToString) Then
            If KalkD Is Nothing OrElse Not objKalkDetailsCol(Prefix & AMWSTID.ToString)(1).Equals(KalkD) Then
                objKalkDetailsCol.Remove(Prefix & AMWSTID.ToString)
            Else
                Exit Sub
            End If
        End If
        If KalkD IsNot Nothing Then
            ' The VAT id is stamped onto the details object itself. CByte throws an
            ' OverflowException for ids outside 0 to 255.
            KalkD.MWSTID = CByte(AMWSTID)
            objKalkDetailsCol.Add(New Object() {AMWSTID, KalkD, Prefix}, Prefix & AMWSTID.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same storage as KalkDetailsAlternativ_NachMWST, but it announces
    ''' KalkDetailsAlternativVorhanden instead, so bindings on that flag update.
    ''' </summary>
    Public Property KalkDetailsAlternativ(Optional ByVal MwSTID As Integer = 0) As clsKalkulationDetails
        Get
            Return GetKalkDetails("A", MwSTID)
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            SetKalkDetails("A", MwSTID, Value)
            PropertyChanged("KalkDetailsAlternativVorhanden", False)
        End Set
    End Property
    Public Property KalkDetailsEventual(Optional ByVal MwSTID As Integer = 0) As clsKalkulationDetails
        Get
            Return GetKalkDetails("V", MwSTID)
        End Get
        Set(ByVal Value As clsKalkulationDetails)
            SetKalkDetails("V", MwSTID, Value)
            PropertyChanged("KalkDetailsEventual", False)
            PropertyChanged("KalkDetailsEventualVorhanden", False)
        End Set
    End Property

    ''' <summary>
    ''' True only when an id-0 alternative entry exists and its VKNetto is not zero; any exception
    ''' reads as False.
    ''' </summary>
    Public ReadOnly Property KalkDetailsAlternativVorhanden() As Boolean
        Get
            Try
                Return KalkDetailsAlternativ(0) IsNot Nothing AndAlso KalkDetailsAlternativ(0).VKNetto <> 0
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    Public ReadOnly Property KalkDetailsEventualVorhanden() As Boolean
        Get
            Try
                Return KalkDetailsEventual(0) IsNot Nothing AndAlso KalkDetailsEventual(0).VKNetto <> 0
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' VonPosition and BisPosition bound the range of a VonBis or Zuschlag row;
    ''' SetEingrenzungPositionen marks these two positions.
    ''' </summary>
    Private objVonPosition As clsBaseProjektRegiePosition
    Public Overridable Property VonPosition() As clsBaseProjektRegiePosition
        Get
            Return objVonPosition
        End Get
        Set(ByVal value As clsBaseProjektRegiePosition)
            objVonPosition = value
            PropertyChanged("VonPosition")
        End Set
    End Property
    Private objBisPosition As clsBaseProjektRegiePosition
    Public Overridable Property BisPosition() As clsBaseProjektRegiePosition
        Get
            Return objBisPosition
        End Get
        Set(ByVal value As clsBaseProjektRegiePosition)
            objBisPosition = value
            PropertyChanged("BisPosition")
        End Set
    End Property


    Public intVonLfdZaehler, intBisLfdZaehler As Integer
    Public Overridable Property VonLfdZaehler() As Integer
        Get
            Return intVonLfdZaehler
        End Get
        Set(ByVal Value As Integer)
            intVonLfdZaehler = Value
            PropertyChanged("VonLfdZaehler")
        End Set
    End Property
    Public Overridable Property BisLfdZaehler() As Integer
        Get
            Return intBisLfdZaehler
        End Get
        Set(ByVal Value As Integer)
            intBisLfdZaehler = Value
            PropertyChanged("BisLfdZaehler")
        End Set
    End Property

    ''' <summary>
    ''' HKZ and BestellNummer together identify the article for the article search, stock queries,
    ''' planned quantities and the HKZ/BestellNr index. Stock features require both to be non-empty.
    ''' </summary>
    Public strHKZ As String = ""
    Public Overridable Property HKZ() As String
        Get
            Return strHKZ
        End Get
        Set(ByVal Value As String)
            strHKZ = Value
            PropertyChanged("HKZ")
        End Set
    End Property
    Public strBestellNummer As String = ""
    Public Overridable Property BestellNummer() As String
        Get
            Return strBestellNummer
        End Get
        Set(ByVal Value As String)
            strBestellNummer = Value
            PropertyChanged("BestellNummer")
        End Set
    End Property
    Public strArtikelNummer As String = "" 'New hinzugefügt
    Public Overridable Property ArtikelNummer() As String
        Get
            Return strArtikelNummer
        End Get
        Set(ByVal Value As String)
            strArtikelNummer = Value
            PropertyChanged("ArtikelNummer")
        End Set
    End Property
    Public strAlternativeArtikelNummer As String = "" 'hinzugefügt 
    Public Overridable Property AlternativeArtikelNummer() As String
        Get
            Return strAlternativeArtikelNummer
        End Get
        Set(ByVal Value As String)
            strAlternativeArtikelNummer = Value
            PropertyChanged("AlternativeArtikelNummer")
        End Set
    End Property
    Public strMATCHCODE As String = ""
    Public Overridable Property MATCHCODE() As String
        Get
            Return strMATCHCODE
        End Get
        Set(ByVal Value As String)
            strMATCHCODE = Value
            PropertyChanged("MATCHCODE")
        End Set
    End Property
    Public strSuchwort As String = ""
    Public Overridable Property Suchwort() As String
        Get
            Return strSuchwort
        End Get
        Set(ByVal Value As String)
            strSuchwort = Value
            PropertyChanged("Suchwort")
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Unterpositionen; nothing here keeps the flag and the collection in
    ''' sync.
    ''' </summary>
    Public blnHatUnterPos As Boolean
    Public Overridable Property HatUnterPos() As Boolean
        Get
            Return blnHatUnterPos
        End Get
        Set(ByVal Value As Boolean)
            blnHatUnterPos = Value
            PropertyChanged("HatUnterPos")
        End Set
    End Property
    Private objUnterpositionen As clsBasePositionCollection
    Public Overridable Property Unterpositionen() As clsBasePositionCollection
        Get
            Return objUnterpositionen
        End Get
        Set(ByVal Value As clsBasePositionCollection)
            objUnterpositionen = Value
            PropertyChanged("Unterpositionen")
        End Set
    End Property
    Public Overridable Function UnterstütztUnterpositionen() As Boolean
        Return True
    End Function
    Public Overridable Sub ReadFromArtikel(ByVal HKZ As String, ByVal BestellNr As String, ByVal KurztextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
    End Sub
    ''' <summary>
    ''' All four helper visibilities start as Collapsed, so the icons stay hidden until a view sets
    ''' them.
    ''' </summary>
    Private intTempPositionVisibility As System.Windows.Visibility = Windows.Visibility.Collapsed
    ''' <summary>
    ''' Sichtbarkeit der Temppostion führt bei den meisten Positionsarten zu ausgebuften Icons. Deswegen sichtbar machen
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property TempPositionVisibility() As System.Windows.Visibility
        Get
            Return intTempPositionVisibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            intTempPositionVisibility = value
            PropertyChanged("TempPositionVisibility")
        End Set
    End Property
    Private intDragDropMoveVisibility As System.Windows.Visibility = Windows.Visibility.Collapsed
    Public Property DragDropMoveVisibility() As System.Windows.Visibility
        Get
            Return intDragDropMoveVisibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            intDragDropMoveVisibility = value
            PropertyChanged("DragDropMoveVisibility")
        End Set
    End Property
    Private intInsertAfterVisibility As System.Windows.Visibility = Windows.Visibility.Collapsed
    Public Property InsertAfterVisibility() As System.Windows.Visibility
        Get
            Return intInsertAfterVisibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            intInsertAfterVisibility = value
            PropertyChanged("InsertAfterVisibility")
        End Set
    End Property
    Private intInsertBeforeVisibility As System.Windows.Visibility = Windows.Visibility.Collapsed
    Public Property InsertBeforeVisibility() As System.Windows.Visibility
        Get
            Return intInsertBeforeVisibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            intInsertBeforeVisibility = value
            PropertyChanged("InsertBeforeVisibility")
        End Set
    End Property
    ''' <summary>
    ''' Adds three exclusions to the base rule: the ParentPos back-reference, Zeilentyp and the
    ''' derived IsHierarchiestufe.
    ''' </summary>
    Public Overrides Function XMLExportProperty(ByVal objPI As System.Reflection.PropertyInfo) As Boolean
        Return MyBase.XMLExportProperty(objPI) AndAlso
                Not (New String() {"ParentPos", "Zeilentyp", "IsHierarchiestufe"}.Contains(objPI.Name))
    End Function
    Public Overridable Sub TexteToRTF()

    End Sub
    Public Overridable Sub TexteToANSI()

    End Sub
    ''' <summary>
    ''' Writes through to the base Selected1 and announces only Selected1_Direct.
    ''' </summary>
    Public Shadows Property Selected1_Direct() As Boolean
        Get
            Return MyBase.Selected1
        End Get
        Set(ByVal value As Boolean)
            MyBase.Selected1 = value
            PropertyChanged("Selected1_Direct")
        End Set
    End Property

    ''' <summary>
    ''' For a hierarchy level, skips all following rows that rank below it to reach the next row of
    ''' equal or higher level. For an ordinary row, skips following level-0 rows to reach the next
    ''' hierarchy level. Returns Nothing when the end of the list is reached.
    ''' </summary>
    Public Overridable ReadOnly Property NextHierarchiestufe() As clsBaseProjektRegiePosition
        Get
            NextHierarchiestufe = CType(NextPosition, clsBaseProjektRegiePosition)
            If IsHierarchiestufe Then
                While NextHierarchiestufe IsNot Nothing AndAlso NextHierarchiestufe.HierarchieKleiner(Me)
                    NextHierarchiestufe = CType(NextHierarchiestufe.NextPosition, clsBaseProjektRegiePosition)
                End While
            Else
                While NextHierarchiestufe IsNot Nothing AndAlso NextHierarchiestufe.HierarchieGleich(0)
                    NextHierarchiestufe = CType(NextHierarchiestufe.NextPosition, clsBaseProjektRegiePosition)
                End While
            End If
        End Get
    End Property
    ''' <summary>
    ''' Mirror of NextHierarchiestufe that walks backwards through PrevPosition.
    ''' </summary>
    Public Overridable ReadOnly Property PrevHierarchiestufe() As clsBaseProjektRegiePosition
        Get
            PrevHierarchiestufe = CType(PrevPosition, clsBaseProjektRegiePosition)
            If IsHierarchiestufe Then
                While PrevHierarchiestufe IsNot Nothing AndAlso PrevHierarchiestufe.HierarchieKleiner(Me)
                    PrevHierarchiestufe = CType(PrevHierarchiestufe.PrevPosition, clsBaseProjektRegiePosition)
                End While
            Else
                While PrevHierarchiestufe IsNot Nothing AndAlso PrevHierarchiestufe.HierarchieGleich(0)
                    PrevHierarchiestufe = CType(PrevHierarchiestufe.PrevPosition, clsBaseProjektRegiePosition)
                End While
            End If
        End Get
    End Property

    ''' <summary>
    ''' Computed on read. A package start triggers PaketKalkulieren when NeuKalkulieren is set, when
    ''' no total details exist, or when their total is 0, and then returns the total. Members return
    ''' their start's value, and positions outside packages return 0.
    ''' </summary>
    Private dblPaketEP As Double = 0
    Public Overridable Property PaketEP() As Double
        Get
            If IsPaketAnfang Then
                If NeuKalkulieren OrElse KalkDetails Is Nothing OrElse KalkDetails.Gesamt = 0 Then PaketKalkulieren(False, False)
                Return KalkDetails.Gesamt
            ElseIf PaketAnfang IsNot Nothing Then
                Return PaketAnfang.PaketEP
            Else
                Return 0
            End If

        End Get
        Set(ByVal Value As Double)
            ' The setter stores the value and refreshes the EP, GP and input bindings; the getter
            ' recomputes the value from the package start.
            dblPaketEP = Value
            PropertyChanged("PaketEP", False)
            PropertyChanged("PaketGP", False)
            PropertyChanged("EingabePaketEP", False)

            'Eine Kalkulationsberechnung aufgrund des generierten KalkDetail-Objektes wäre zu aufwendig
        End Set
    End Property
    ''' <summary>
    ''' The package start multiplies its displayed quantity by the package unit price; members take
    ''' the start's value, and rows outside packages take 0.
    ''' </summary>
    Public Overridable Property PaketGP() As Double
        Get
            If IsPaketAnfang Then
                Return AktAnzeigeMenge * PaketEP
            ElseIf PaketAnfang IsNot Nothing Then
                Return PaketAnfang.PaketGP
            Else
                Return 0
            End If

        End Get
        Set(ByVal Value As Double)
            ' Back-calculates the unit price, rounded to two decimals, dividing by 1 when the
            ' quantity is 0. Example: 100 for quantity 3 gives an EP of 33.33; with quantity 0,
            ' the EP becomes 100.
            PaketEP = SetNachkomma(Value / IIf(AktAnzeigeMenge <> 0, AktAnzeigeMenge, 1), 2)
            PaketKalkulieren(False, False)
            PropertyChanged("PaketGP", True)
        End Set
    End Property
    ''' <summary>
    ''' Both calculation hooks return Nothing in this class; derived classes perform the
    ''' calculation.
    ''' </summary>
    Public Overridable Function PaketKalkulieren(ByVal MittelwerteBerechnen As Boolean, ByVal DruckwerteKalkulieren As Boolean) As clsKalkulationDetails
        Return Nothing
    End Function
    Public Overridable Function PositionKalkulieren() As clsKalkulationDetails
        Return Nothing
    End Function

    ''' <summary>
    ''' Walks backwards to the nearest package start. The start itself and rows outside packages get
    ''' Nothing, as does a member with no start above it.
    ''' </summary>
    Public ReadOnly Property PaketAnfang() As clsBaseProjektRegiePosition
        Get
            If IsPaketAnfang Then Return Nothing
            If IsPaketPos Then
                Dim PE As clsBaseProjektRegiePosition
                PE = CType(PrevPosition, clsBaseProjektRegiePosition)
                While PE IsNot Nothing AndAlso Not PE.IsPaketAnfang
                    PE = CType(PE.PrevPosition, clsBaseProjektRegiePosition)
                End While
                Return PE
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Overridable ReadOnly Property ZUGFeRD_EP() As Double

    Public Overridable ReadOnly Property ZUGFeRD_GP() As Double

    ''' <summary>
    ''' Package members report their quantity multiplied by PaketMenge; all other rows report Menge.
    ''' </summary>
    Public Overridable ReadOnly Property ZUGFeRD_Menge() As Double
        Get
            If IsPaketPos AndAlso Not IsPaketAnfang Then
                Return Menge * PaketMenge
            Else
                Return Menge
            End If

        End Get
    End Property

    Public Overridable ReadOnly Property ZUGFeRD_Mengeneinheit() As String
        Get
            ' Surcharge rows carry a percentage, so their unit is reported as "%".
            If Zeilentyp = AuftragPositionsarten.Z_Zuschlag Then
                Return "%"
            Else
                Return Einheit
            End If
        End Get
    End Property
    Public Overridable ReadOnly Property ZUGFeRD_Bezeichnung() As String

    Public Overridable ReadOnly Property ZUGFeRD_ProzentZuAbschlag() As Double

    Public Overridable ReadOnly Property ZUGFeRD_EPOhneProzentZuAbschlag() As Double

    Public Overridable ReadOnly Property ZUGFeRD_EPProzentZuAbschlagAnteil() As Double

    ''' <summary>
    ''' Array with slots 0 to 9, but the Kurz indexer reads and writes only slots 1 to 4.
    ''' </summary>
    Public strKurz(9) As String
    ''' <summary>
    ''' Kurz1 to Kurz4 go through the Kurz indexer, so they get its empty-string default and its
    ''' range check.
    ''' </summary>
    Public Overridable Property Kurz1() As String
        Get
            Return Kurz(1)
        End Get
        Set(ByVal Value As String)
            Kurz(1) = Value
            PropertyChanged("Kurz1")
        End Set
    End Property
    Public Overridable Property Kurz2() As String
        Get
            Return Kurz(2)
        End Get
        Set(ByVal Value As String)
            Kurz(2) = Value
            PropertyChanged("Kurz2")
        End Set
    End Property
    Public Overridable Property Kurz3() As String
        Get
            Return Kurz(3)
        End Get
        Set(ByVal Value As String)
            Kurz(3) = Value
            PropertyChanged("Kurz3")
        End Set
    End Property
    Public Overridable Property Kurz4() As String
        Get
            Return Kurz(4)
        End Get
        Set(ByVal Value As String)
            Kurz(4) = Value
            PropertyChanged("Kurz4")
        End Set
    End Property
    Public Overridable Property Kurz(ByVal Zeile As Byte) As String
        Get
            ' Returns "" for lines outside 1 to 4 and for lines never set, so callers never
            ' receive Nothing.
            If Zeile >= 1 AndAlso Zeile <= 4 Then Return IIf(strKurz(Zeile) Is Nothing, "", strKurz(Zeile))
            Return ""
        End Get
        Set(ByVal Value As String)
            If Zeile >= 1 AndAlso Zeile <= 4 Then
                strKurz(Zeile) = Value
                ' Builds the matching property name, for example "Kurz2", so bindings on Kurz1 to
                ' Kurz4 refresh when the indexer is used.
                PropertyChanged("Kurz" & Zeile)
            End If
        End Set
    End Property
    Public Function GetKurztext() As String
        GetKurztext = ""
        For i As Integer = 1 To 9
            Try
                If Kurz(i) <> "" Then
                    If GetKurztext <> "" Then
                        GetKurztext = GetKurztext & vbCrLf & Kurz(i)
                    Else
                        GetKurztext = Kurz(i)
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

    End Function


    ''' <summary>
    ''' Converts RTF long text to plain text; plain text is returned unchanged.
    ''' </summary>
    Public ReadOnly Property LangtextANSI() As String
        Get
            If LangtextIsRTF Then
                Return UtilString.RTF2ASCII(Langtext)
            Else
                Return Langtext
            End If
        End Get
    End Property

    Public strLangtext As String
    Public Overridable Property Langtext() As String
        Get
            Return strLangtext
        End Get
        Set(ByVal Value As String)
            strLangtext = Value
            PropertyChanged("Langtext")
        End Set
    End Property
    ''' <summary>
    ''' Whitespace-only text counts as empty. RTF counts as empty when its plain-text form has
    ''' nothing but line breaks and spaces. Non-blank plain text is never empty.
    ''' </summary>
    Public Function LangtextIstLeer() As Boolean
        If Langtext.Trim = "" Then
            Return True
        ElseIf LangtextIsRTF Then
            Dim A As String = UtilString.RTF2ASCII(Langtext)
            A = A.Replace(vbCrLf, "")
            A = A.Replace(vbLf, "")
            Return Trim(A) = ""
        Else
            Return False
        End If
    End Function

    Public ReadOnly Property LangtextIsASCII() As Boolean
        Get
            Return Not LangtextIsRTF
        End Get
    End Property
    ''' <summary>
    ''' RTF detection is delegated to the shared string helper; LangtextIsASCII is simply its
    ''' negation.
    ''' </summary>
    Public ReadOnly Property LangtextIsRTF() As Boolean
        Get
            Return UtilString.IsRTFText(Langtext)
        End Get
    End Property

    Public dblMulti, dblProzentZuAbschlag, dblEK As Double
    Public Overridable Property Multi() As Double
        Get
            Return dblMulti
        End Get
        Set(ByVal Value As Double)
            dblMulti = Value
            PropertyChanged("Multi")
        End Set
    End Property
    Public Overridable Property ProzentZuAbschlag() As Double
        Get
            Return dblProzentZuAbschlag
        End Get
        Set(ByVal Value As Double)
            dblProzentZuAbschlag = Value
            PropertyChanged("ProzentZuAbschlag")
        End Set
    End Property
    Public Overridable Property EK() As Double
        Get
            Return dblEK
        End Get
        Set(ByVal Value As Double)
            dblEK = Value
            PropertyChanged("EK")
        End Set
    End Property

    ''' <summary>
    ''' Empty in this class.
    ''' </summary>
    Public Sub ReadFromZeiterfassungRow(ByVal R As System.Data.DataRow, ByVal Multi As Double)

    End Sub
    Private _Lagerbuchungen As System.Collections.IList = Nothing
    Public Overridable ReadOnly Property Lagerbuchungen() As System.Collections.IList
        Get
            Return _Lagerbuchungen
        End Get
    End Property
    Private _BestellteMenge As Double = 0
    Public Overridable ReadOnly Property BestellteMenge() As Double
        Get
            Return _BestellteMenge
        End Get
    End Property
    ''' <summary>
    ''' Asks the stored procedure for the quantity of this article already planned elsewhere. It
    ''' passes the dealer code, the order number, the order number with the "AB " prefix as the
    ''' document number, and the setting for booking stock at the own dealer. Returns 0 when HKZ or
    ''' BestellNummer is empty or when no row comes back.
    ''' </summary>
    Public Overridable ReadOnly Property VerplanteMenge() As Double
        Get
            If HKZ <> "" AndAlso BestellNummer <> "" Then
                Dim objComm As New SqlClient.SqlCommand
                Dim objAdapter As New SqlClient.SqlDataAdapter()
                Dim tmpDT As New System.Data.DataTable()
                objComm.CommandType = CommandType.StoredProcedure
                objComm.Connection = SqlConnect.GetSqlCon()
                ' A connection that is still executing another command cannot run this one, so a
                ' fresh connection is requested instead.
                If objComm.Connection.State = ConnectionState.Executing Then
                    objComm.Connection = SqlConnect.GetSqlConNeu
                End If
                objComm.CommandText = "Bestellung_GetVerplanteMengeFuerArtikel"
                objComm.CommandTimeout = 600
                With objComm.Parameters.Add("@In_HKZ", SqlDbType.VarChar, 4)
                    .Value = HKZ
                End With
                With objComm.Parameters.Add("@In_Bestellnr", SqlDbType.VarChar, 15)
                    .Value = BestellNummer
                End With
                With objComm.Parameters.Add("@In_VerplantMitRefrenzMengen", SqlDbType.Bit)
                    .Value = ParentVorgang.ProjektRegieVorgaben.Artikel_LagerEigenenHändlerBuchen
                End With
                With objComm.Parameters.Add("@In_VorgangsNummer", SqlDbType.VarChar, 13)
                    .Value = "AB " & ParentVorgang.AuftragNr
                End With
                objAdapter.SelectCommand = objComm
                objAdapter.Fill(tmpDT)
                ' Only the first column of the first row is used; NZ turns DBNull into 0.
                If tmpDT.Rows.Count > 0 Then
                    Return UtilDouble.NZ(tmpDT.Rows(0)(0))
                End If
            End If
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Reads the stock level of this article in one warehouse. Without HKZ and BestellNummer, or
    ''' when no row is found, the property keeps its default of 0.
    ''' </summary>
    Public ReadOnly Property Lagerbestand(ByVal LagerNr As Integer) As Double
        Get
            If HKZ <> "" AndAlso BestellNummer <> "" Then

                ' Single quotes are doubled before HKZ and BestellNummer are placed in the SQL
                ' text, so a quote in either value does not end the string literal.
                Dim ds As DataSet = SqlConnect.OpenDataset(String.Format(
                       "SELECT Lagerbestand " _
                       & "FROM Lagerkopf WHERE Lagernummer={0} " _
                       & "AND HKZ='{1}' AND BestellNr='{2}'", LagerNr,
                             Replace(HKZ, "'", "''"), Replace(BestellNummer, "'", "''")))
                If ds IsNot Nothing Then
                    If ds.Tables(0).Rows.Count > 0 Then
                        Lagerbestand = CDbl(ds.Tables(0).Rows(0)(0))
                    End If
                End If
            End If
        End Get
    End Property
    Private _LagerabgangGebucht As Double = 0
    Public Overridable ReadOnly Property LagerabgangGebucht() As Double
        Get
            Return _LagerabgangGebucht
        End Get
    End Property
    Public Overridable ReadOnly Property LagerabgangGebucht(ByVal LagerNr As Integer) As Double
        Get
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Open quantity still to be booked out of stock. Example: displayed quantity 10 with 4 already
    ''' booked gives 6. The parameterless LagerabgangGebucht is 0 in this class, so the full
    ''' displayed quantity is returned unless a derived class overrides it.
    ''' </summary>
    Public Overridable ReadOnly Property LagerabgangOffenZuBuchen() As Double
        Get
            If HKZ <> "" AndAlso BestellNummer <> "" Then
                Return AktAnzeigeMenge - LagerabgangGebucht
            Else
                Return 0
            End If
        End Get
    End Property

    Private _LagerbuchungMoeglich As Boolean = False
    Public Overridable ReadOnly Property LagerbuchungMoeglich() As Boolean
        Get
            Return _LagerbuchungMoeglich
        End Get
    End Property
    ''' <summary>
    ''' The warehouse number does not affect the result here; an article key is all that is
    ''' required.
    ''' </summary>
    Public Overridable ReadOnly Property LagerbuchungMoeglich(ByVal LagerNr As Integer) As Boolean
        Get
            Return HKZ <> "" AndAlso BestellNummer <> ""
        End Get
    End Property
    ''' <summary>
    ''' Sums the open stock quantities of the other selected positions in the same collection that
    ''' carry the same article. The HKZ and BestellNummer comparisons are case-insensitive, and the
    ''' result is 0 without an article key or a parent collection.
    ''' </summary>
    Public ReadOnly Property LagerbuchungAnderePositionen() As Double
        Get
            LagerbuchungAnderePositionen = 0
            If HKZ <> "" AndAlso BestellNummer <> "" AndAlso ParentPositionCollection IsNot Nothing Then
                For Each P As clsBaseProjektRegiePosition In ParentPositionCollection.Items
                    If P.Selected1 AndAlso Not P.Equals(Me) AndAlso HKZ = P.HKZ AndAlso _
                        BestellNummer = P.BestellNummer Then
                        'Den eigentliche Lagerbuchungsstatus der Position ermitteln
                        LagerbuchungAnderePositionen += P.LagerabgangOffenZuBuchen
                    End If
                Next
            End If
        End Get
    End Property
    Private dblMaterialEP As Double = 0
    Public Overridable Property MaterialEP() As Double
        Get
            Return dblMaterialEP
        End Get
        Set(ByVal Value As Double)
            dblMaterialEP = Value
            PropertyChanged("MaterialEP")
        End Set
    End Property
    ''' <summary>
    ''' Material share of the total price, derived from GP rather than taken directly. Material and
    ''' labour totals are each rounded to cents and then balanced against GP, and the balanced
    ''' material value is returned.
    ''' </summary>
    Public Overridable ReadOnly Property MaterialGP() As Double
        Get
            Dim aMaterialEP As Double = UtilDouble.SetNachkomma(MaterialEP * AktAnzeigeMenge, 2)
            Dim aLohnEP As Double
            'Wenn KalkNEP eine Rundungsdifferenz hat, dann nehme drüber betrachteten Werte nicht ganz genau 
            'Dies ist gerade bei dem Material der Fall, da aus den Einzelwerten heraus ermittelt.
            'Der Lohn wird auf einen Cent genau ermittelt, deshalb erst den Lohnanteil runden
            'und die Differenz soll dann im Material anfallen
            Dim aGP As Double
            ' The labour total is rounded first, so the balancing step below has both cent values
            ' to compare with GP.
            aLohnEP = UtilDouble.SetNachkomma(LohnEP * AktAnzeigeMenge, 2)
            aGP = GP


            clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstSummierenDannRunden, aGP, 2, aMaterialEP, aLohnEP)
            Return aMaterialEP
        End Get
    End Property
    Protected dblPreisProLohnMinute As Double
    Public Overridable Property PreisProLohnMinute() As Double
        Get
            Return dblPreisProLohnMinute
        End Get
        Set(ByVal Value As Double)
            dblPreisProLohnMinute = Value
            PropertyChanged("PreisProLohnMinute")
        End Set
    End Property
    Public Overridable Function UnterstütztPreisProLohnminute() As Boolean
        Return True
    End Function
    Public Overridable Function UnterstütztFremdleistung() As Boolean
        Return True
    End Function
    Private dblLohnEP As Double = 0
    Public Overridable Property LohnEP() As Double
        Get
            Return dblLohnEP
        End Get
        Set(ByVal Value As Double)
            dblLohnEP = Value
            PropertyChanged("LohnEP")
        End Set
    End Property
    ''' <summary>
    ''' Wird bei der Lohnart Material berechnet, wenn Standard-EK-Rechnung oder wenn bei der Tabulaturkalkulation der EK eingegebn wird (Menge-EK-Faktor)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property LohnGP() As Double
        Get
            ' Inside a package, the labour total is the plain product of unit labour price and
            ' displayed quantity, with no rounding. Elsewhere it is rounded to cents and balanced
            ' against GP together with the material total.
            Dim aMaterialEP As Double = UtilDouble.SetNachkomma(MaterialEP * AktAnzeigeMenge, 2)
            Dim aLohnEP As Double
            'Wenn KalkNEP eine Rundungsdifferenz hat, dann nehme drüber betrachteten Werte nicht ganz genau 
            'Dies ist gerade bei dem Material der Fall, da aus den Einzelwerten heraus ermittelt.
            'Der Lohn wird auf einen Cent genau ermittelt, deshalb erst den Lohnanteil runden
            'und die Differenz soll dann im Material anfallen
            If PaketAnfang IsNot Nothing Then
                aLohnEP = LohnEP * AktAnzeigeMenge
            Else
                aLohnEP = UtilDouble.SetNachkomma(LohnEP * AktAnzeigeMenge, 2)
                clsRundung.RundungsdifferenzAusgleichen(clsRundung.TypRundungsvariante.ErstSummierenDannRunden, GP, 2, aMaterialEP, aLohnEP)
            End If

            Return aLohnEP

        End Get
        Set(ByVal Value As Double)
            ' The setter discards the value and only raises notification, because the getter
            ' always recomputes it.
            PropertyChanged("LohnGP")
        End Set
    End Property
    Private dblFremdEP As Double = 0
    Public Overridable Property FremdEP() As Double
        Get
            Return dblFremdEP
        End Get
        Set(ByVal Value As Double)
            dblFremdEP = Value
            PropertyChanged("FremdEP")
        End Set
    End Property
    Public Overridable Property GP() As Double
    Public Overridable Function GetGPOhnePauschBeachtung() As Double
        Return 0
    End Function
    Public Overridable Property PauschalGP() As Double = 0
    Public Property PauschalMulti() As Double = 0
    Public Overridable Property UsePauschalpreisAnteil() As Boolean = False
    ''' <summary>
    ''' Appends CRLF after each non-empty line among Kurz1 and Kurz2, then adds Kurz3. Example: "A",
    ''' "", "C" gives "A" CRLF "C", while "A", "B", "" gives "A" CRLF "B" CRLF with the break at the
    ''' end.
    ''' </summary>
    Public Overridable Sub KurztextInLangtextUebernehmen()
        Langtext = Kurz1 & IIf(Kurz1 <> "", vbCrLf, "") & Kurz2 & IIf(Kurz2 <> "", vbCrLf, "") & Kurz3
    End Sub
    ''' <summary>
    ''' Shortcut that passes the current long text to the overridable overload, which is empty in
    ''' this class.
    ''' </summary>
    Public Sub LangtextInKurztextUebernehmen()
        LangtextInKurztextUebernehmen(Langtext)
    End Sub
    Public Overridable Sub LangtextInKurztextUebernehmen(ByVal S As String)

    End Sub
    Private _FirmenNrZuArtikel As String = ""
    Public Overridable ReadOnly Property FirmenNrZuArtikel() As String
        Get
            Return _FirmenNrZuArtikel
        End Get
    End Property
    Public strGegenkonto, strKostenstelle As String
    Public Overridable Property Gegenkonto() As String
        Get
            Return strGegenkonto
        End Get
        Set(ByVal Value As String)
            strGegenkonto = Value
            PropertyChanged("Gegenkonto")
        End Set
    End Property
    Public Overridable Property Kostenstelle() As String
        Get
            Return strKostenstelle
        End Get
        Set(ByVal Value As String)
            strKostenstelle = Value
            PropertyChanged("Kostenstelle")
        End Set
    End Property

    ''' <summary>
    ''' Looks up the list of positions sharing this article in the parent collection's index. The
    ''' key is HKZ and BestellNummer simply concatenated. Returns Nothing without an article key,
    ''' without a collection implementing IProjektRegiePositionCollection, or without an index
    ''' entry.
    ''' </summary>
    Public ReadOnly Property GleicheHKZBestellNrPositionen() As System.Collections.Generic.List(Of clsBaseProjektRegiePosition)
        Get
            If HKZ <> "" AndAlso BestellNummer <> "" Then
                Dim PC As IProjektRegiePositionCollection = TryCast(ParentPositionCollection, IProjektRegiePositionCollection)
                If PC IsNot Nothing AndAlso PC.HKZBestellNrIndex IsNot Nothing AndAlso _
                    PC.HKZBestellNrIndex.ContainsKey(HKZ & BestellNummer) Then
                    Try
                        Return PC.HKZBestellNrIndex(HKZ & BestellNummer)
                    Catch ex As Exception
                    End Try
                End If
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Subtracts one on the assumption that the list contains this position too. Example: a list of
    ''' 3 gives 2 other positions; a missing list gives 0.
    ''' </summary>
    Public ReadOnly Property AnzahlGleicheHKZBestellNr() As Integer
        Get
            Try
                Dim V As System.Collections.Generic.List(Of clsBaseProjektRegiePosition) = GleicheHKZBestellNrPositionen
                If V IsNot Nothing Then Return V.Count - 1
            Catch ex As Exception

            End Try
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Adds messages only when the parent collection has XRechnung checks enabled and this position
    ''' takes part in the export. A blank OZ gives an error; otherwise a duplicate OZ gives a
    ''' message. A position with no short text and an empty long text gets a separate message.
    ''' Returns the same list it was given.
    ''' </summary>
    Public Function AddToXRechnungenMeldungen(ByVal Z As System.Collections.Generic.List(Of clsPositionFehlerWarnung))
        If TypeOf Me.ParentPositionCollection Is IProjektRegiePositionCollection _
            AndAlso CType(Me.ParentPositionCollection, IProjektRegiePositionCollection).XRechnungBedingungenPruefen _
            AndAlso InXRechnungExportieren() Then
            If Trim(OZ) = "" Then
                Z.Add(New clsPositionFehlerWarnung(Me, clsPositionFehlerWarnung.TypArt.Fehler, clsPositionFehlerWarnung.Fehlernummern.PosNrFehlt,
                                         LfdNummer & " XRechnung: Jede Position benötigt eine eindeutige Positionsnummer"))
            ElseIf Not XRechnung_OZEindeutig Then
                Z.Add(New clsPositionFehlerWarnung(LfdNummer & " XRechnung: OZ muss eindeutig sein", Me))
            End If
            If Trim(Kurz1 & Kurz2 & Kurz3) = "" AndAlso LangtextIstLeer() Then
                Z.Add(New clsPositionFehlerWarnung(LfdNummer & " XRechnung: Jede Position benötigt ein Beschreibung (Kurztext)", Me))
            End If
        End If
        Return Z
    End Function
    ''' <summary>
    ''' A position is exported when it has a quantity or is a hierarchy level, is not ignored,
    ''' alternative or eventual (itself or through inheritance), and has a row type outside the
    ''' excluded text and range types. Package members are excluded, but package starts are not. Any
    ''' exception gives False.
    ''' </summary>
    Public Function InXRechnungExportieren() As Boolean
        Try
            Return (AktAnzeigeMenge <> 0 OrElse IsHierarchiestufe) AndAlso Not IgnorierenAuchGeerbt() AndAlso Not AlternativAuchGeerbt() _
             AndAlso Not EventualAuchGeerbt() AndAlso
             (Zeilentyp = AuftragPositionsarten.Z_Pos OrElse _
                                                    (Zeilentyp <> AuftragPositionsarten.PositionsartFreieCheckposition AndAlso _
                                                     Zeilentyp <> AuftragPositionsarten.Zusatztext AndAlso _
                                                     Zeilentyp <> AuftragPositionsarten.Listenkopf AndAlso _
                                                     Zeilentyp <> AuftragPositionsarten.Z_Textbaustein AndAlso _
                                                     Zeilentyp <> AuftragPositionsarten.PositionsartVonBis)) AndAlso _
                                    (Not IsPaketPos OrElse IsPaketAnfang)
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reads the parent collection's OZ index, keyed by OZ without trailing spaces, and counts how
    ''' many positions sharing the key are exported. Example: three positions with the same OZ, two
    ''' of them ignored, gives a count of 1 and so True. Positions that are not exported, missing
    ''' indexes and exceptions all give True.
    ''' </summary>
    Public Overridable ReadOnly Property XRechnung_OZEindeutig() As Boolean
        Get
            Try
                If InXRechnungExportieren() Then
                    Dim PC As IProjektRegiePositionCollection
                    PC = TryCast(Me.ParentPositionCollection, IProjektRegiePositionCollection)
                    If PC IsNot Nothing AndAlso PC.OZIndex IsNot Nothing AndAlso PC.XRechnungBedingungenPruefen _
                                AndAlso PC.OZIndex.ContainsKey(OZ.TrimEnd) Then
                        Dim colOZ As System.Collections.Generic.List(Of clsBaseProjektRegiePosition) = PC.OZIndex(OZ.TrimEnd)
                        If colOZ.Count = 1 Then
                            Return True
                        Else
                            Dim C As Integer = 0
                            For Each V As clsBaseProjektRegiePosition In colOZ
                                If V.InXRechnungExportieren Then
                                    C += 1
                                End If
                            Next
                            Return C <= 1
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
            Return True
        End Get
    End Property
    ''' <summary>
    ''' Marks or clears the IsGleicheOZPosition flag on all positions that share this OZ, when there
    ''' is more than one.
    ''' </summary>
    Public Sub SetGleicheOZPositionen(ByVal Markieren As Boolean)
        Dim PC As IProjektRegiePositionCollection
        PC = TryCast(Me.ParentPositionCollection, IProjektRegiePositionCollection)
        If PC IsNot Nothing AndAlso PC.OZIndex IsNot Nothing AndAlso PC.XRechnungBedingungenPruefen _
                    AndAlso PC.OZIndex.ContainsKey(OZ.TrimEnd) Then
            Dim colOZ As System.Collections.Generic.List(Of clsBaseProjektRegiePosition) = PC.OZIndex(OZ.TrimEnd)
            If colOZ.Count > 1 Then
                For Each P As clsBaseProjektRegiePosition In colOZ
                    ' When marking, this position is skipped and each other one is flagged only if
                    ' both it and this position are exported. When clearing, every position in the
                    ' group is reset, this one included.
                    If Not P.Equals(Me) OrElse Markieren = False Then
                        P.IsGleicheOZPosition = Markieren AndAlso InXRechnungExportieren() AndAlso P.InXRechnungExportieren
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only VonBis and surcharge rows have a range; their Von and Bis positions are marked or
    ''' unmarked so the view can highlight the bounds.
    ''' </summary>
    Public Sub SetEingrenzungPositionen(ByVal Markieren As Boolean)
        If Zeilentyp = AuftragPositionsarten.PositionsartVonBis OrElse Zeilentyp = AuftragPositionsarten.Z_Zuschlag Then
            If VonPosition IsNot Nothing Then VonPosition.IsEingrenzungPosition = Markieren
            If BisPosition IsNot Nothing Then BisPosition.IsEingrenzungPosition = Markieren
        End If
    End Sub
    Private blnIsGleicheOZPosition As Boolean
    ''' <summary>
    ''' Wird bei relevanten Positionen gesetzt, die jedoch die selbe OZ wie eine andere Position haben. Wird von IsEingrenzungsposition geprüft und gesetzt
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overridable Property IsGleicheOZPosition() As Boolean
        Get
            Return blnIsGleicheOZPosition
        End Get
        Set(ByVal Value As Boolean)
            blnIsGleicheOZPosition = Value
            PropertyChanged("IsGleicheOZPosition")
        End Set
    End Property
    Private blnIsEingrenzungPosition As Boolean
    Public Overridable Property IsEingrenzungPosition() As Boolean
        Get
            Return blnIsEingrenzungPosition
        End Get
        Set(ByVal Value As Boolean)
            blnIsEingrenzungPosition = Value
            PropertyChanged("IsEingrenzungPosition")
        End Set
    End Property

    ''' <summary>
    ''' Created on first read of XRechnungMeldungen. Until then RefreshXRechnungMeldungen does
    ''' nothing, so positions that were never shown do not pay for the checks.
    ''' </summary>
    Private objXRechnungMeldungen As System.Collections.Generic.List(Of clsPositionFehlerWarnung)
    Public Sub RefreshXRechnungMeldungen()
        If objXRechnungMeldungen IsNot Nothing Then
            objXRechnungMeldungen.Clear()
            AddToXRechnungenMeldungen(objXRechnungMeldungen)
        End If
    End Sub
    ''' <summary>
    ''' Builds the message list on first access; later changes to OZ refresh it through
    ''' RefreshXRechnungMeldungen.
    ''' </summary>
    Public ReadOnly Property XRechnungMeldungen() As System.Collections.Generic.List(Of clsPositionFehlerWarnung)
        Get
            If objXRechnungMeldungen Is Nothing Then
                objXRechnungMeldungen = New System.Collections.Generic.List(Of clsPositionFehlerWarnung)
                AddToXRechnungenMeldungen(objXRechnungMeldungen)
            End If
            Return objXRechnungMeldungen
        End Get
    End Property

    ''' <summary>
    ''' Appends a POSITION element for this position to AddToNode. It contains the number, short and
    ''' long text, the position character, price placeholders, the total price and, for level-0
    ''' rows, the quantity with product and labour blocks. The optional delegates filter and format
    ''' the output. Returns this position.
    ''' </summary>
    Public Function AddPositionNode_OpenProjectData(ByVal ZielDoc As XmlDocument, ByVal AddToNode As XmlNode, ByVal KurztextAusgeben As Boolean, ByVal LangtextAusgeben As Boolean,
                   ByVal DelCheckPosGewaehlt As DelPositionGewaehlt, ByVal DelFormatTextFeld As DelPositionFormatText) As clsBaseProjektRegiePosition
        Dim POSITION As XmlNode
        POSITION = AddToNode.AppendChild(ZielDoc.CreateElement("POSITION"))
        Dim TEXT, PRODUCT, EXTERNAL_SERVICE, LABOUR As XmlNode
        Dim KURZText As String = ""
        Dim LANGText As String = ""
        TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITIONNUMBER", OZFormatiert))
        If KurztextAusgeben Then
            For i As Integer = 1 To 3
                If Kurz(CByte(i)).Trim <> "" Then
                    If Kurz(CByte(i + 1)).Trim <> "" AndAlso i < 3 Then
                        LANGText = LANGText & Kurz(CByte(i)) & vbCrLf
                    Else
                        LANGText = LANGText & Kurz(CByte(i))
                    End If
                End If
            Next
        End If
        ' When a formatting delegate is supplied, both text nodes pass through it; the long text
        ' written later through Value does not.
        If DelFormatTextFeld IsNot Nothing Then
            TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "TEXT", DelFormatTextFeld(LANGText)))
        Else
            TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "TEXT", LANGText))
        End If
        clsXMLObjectPropertyConnector.SetAttribute(TEXT, "type", "shortdescription")
        If DelFormatTextFeld IsNot Nothing Then
            TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "TEXT", DelFormatTextFeld(Langtext)))
        Else
            TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "TEXT", Langtext))
        End If

        clsXMLObjectPropertyConnector.SetAttribute(TEXT, "type", "longdescription")
        ' Long text is written with an "rtf" or "unformatted" format only when it is requested and
        ' not blank; otherwise the joined short text is written as unformatted.
        If LangtextAusgeben AndAlso Langtext.Trim <> "" Then
            clsXMLObjectPropertyConnector.SetAttribute(TEXT, "format",
                                                    IIf(LangtextIsRTF, "rtf", "unformatted"))
            TEXT.Value = Langtext
        Else
            clsXMLObjectPropertyConnector.SetAttribute(TEXT, "format", "unformatted")
            TEXT.Value = LANGText
        End If

        ' Alternative rows are written as "alternate" and ordinary rows as "normal". A row that is
        ' only Eventual gets no POSITIONCHARA element.
        If Alternativ Then
            TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITIONCHARA", "alternate"))
        ElseIf Not Eventual Then
            TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITIONCHARA", "normal"))
        End If

        TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITION_PRICEAMOUNT", ""))
        TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITION_VAT", ""))
        If Einheit.Trim <> "" Then TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITION_UNIT", Einheit))

        TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITION_TOTALPRICE", GP))
        ' Only level-0 rows get a quantity, written with three decimals. ToString uses the current
        ' culture, so the decimal separator follows system settings: 2.5 becomes "2.500" or
        ' "2,500".
        If HierarchieGleich(0) Then
            'Max Menge muss analog angegeben werden wie Listenpreise, maximal drei Dezimalstellen
            TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "POSITION_QTY", Menge.ToString("0.000")))
            ' Rows with sub-positions write no product or labour data of their own.
            If HatUnterPos Then
            Else
                ' External-service rows get an empty EXTERNAL_SERVICE element in place of product
                ' and labour blocks.
                If Zeilentyp = AuftragPositionsarten.Z_Fremdleistung Then
                    EXTERNAL_SERVICE = ZielDoc.CreateElement("EXTERNAL_SERVICE")
                    POSITION.AppendChild(EXTERNAL_SERVICE)
                Else 'Kein UnterArtikel => Lohnart übertragen
                    ' A PRODUCT block is written only when the material share is positive, so pure
                    ' labour rows carry none.
                    If MaterialGP > 0 Then
                        PRODUCT = POSITION.AppendChild(ZielDoc.CreateElement("PRODUCT"))
                        If FirmenNrZuArtikel <> "" Then TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "SUPPLIERID", FirmenNrZuArtikel))
                        TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "ARTNO", BestellNummer))
                        TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "SHORTDESCRIPTION", LANGText))
                        clsXMLObjectPropertyConnector.SetAttribute(TEXT, "format", "unformatted")
                        TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LONGDESCRIPTION", Langtext))
                        clsXMLObjectPropertyConnector.SetAttribute(TEXT, "format", IIf(LangtextIsRTF, "rtf", "unformatted"))
                        'Die Strukturierung des Abschnitts <PRODUCT> erfolgt gemäß GAEB DA-7-Dokumentation
                        TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LISTPRICE", ""))
                        TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "NETPRICE", ""))
                        ' The VAT rate looked up for this row's MWSTID is multiplied by 100 before
                        ' it is written.
                        TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "VAT", ParentVorgang.GetMWSTSatz(Me.MWSTID) * 100))
                        If Einheit.Trim <> "" Then TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "QU", Einheit))
                        TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "QTY", Menge.ToString("0.000")))
                        TEXT = PRODUCT.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "TOTALPRICE", GP.ToString("0.00")))
                    End If


                    ' A LABOUR block is written only when the labour share is positive.
                    ' LABOUR_KIND is "assembly" when material is present as well, otherwise
                    ' "craftsman", and the time is taken from Lohnminuten in minutes.
                    If LohnGP > 0 Then
                        LABOUR = ZielDoc.CreateElement("LABOUR")
                        POSITION.AppendChild(LABOUR)
                        TEXT = LABOUR.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LABOUR_KIND", IIf(MaterialGP > 0, "assembly", "craftsman")))
                        TEXT = LABOUR.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LABOUR_PRICEAMOUNT", ""))
                        TEXT = LABOUR.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LABOUR_PRICE_BASE", ""))
                        TEXT = LABOUR.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LABOUR_UNIT", "MIN"))
                        TEXT = LABOUR.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LABOUR_VAT", ParentVorgang.GetMWSTSatz(Me.MWSTID) * 100))
                        TEXT = LABOUR.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LABOUR_TIME", Lohnminuten))
                        TEXT = LABOUR.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "LABOUR_TOTALPRICE", ""))
                    End If
                End If
                'Langtext feststellen
                'Lohn- und Materialart in Position übertragen
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
                TEXT = POSITION.AppendChild(clsXMLObjectPropertyConnector.CreateTextNode(ZielDoc, "", ""))
            End If
        Else
            If NextPosition_OpenProjectData(DelCheckPosGewaehlt) IsNot Nothing Then

            End If
        End If
        Return Me
    End Function
    Public Overridable Sub AddSonstDaten(ByVal WertID As Integer, ByVal Wert As String)
    End Sub
    ''' <summary>
    ''' Turns "&lt;br/&gt;" tags into CRLF line breaks; other markup is left as it is.
    ''' </summary>
    Public Shared Function GetFromMobileOfferLangtext(ByVal MOLangtext As String) As String
        GetFromMobileOfferLangtext = MOLangtext.Replace("<br/>", vbCrLf)
    End Function
    ''' <summary>
    ''' Returns the next position that the delegate accepts, skipping rejected ones by recursion.
    ''' Without a delegate, the direct successor is returned. The delegate is also called with
    ''' Nothing at the end of the list, so it must handle a Nothing argument.
    ''' </summary>
    Public Function NextPosition_OpenProjectData(ByVal DelCheckPosGewaehlt As DelPositionGewaehlt) As clsBaseProjektRegiePosition
        Dim NextPos As clsBaseProjektRegiePosition = CType(NextPosition, clsBaseProjektRegiePosition)
        If DelCheckPosGewaehlt Is Nothing OrElse DelCheckPosGewaehlt(NextPos) Then
            Return NextPos
        ElseIf NextPos IsNot Nothing Then
            Return NextPos.NextPosition_OpenProjectData(DelCheckPosGewaehlt)
        Else
            Return Nothing
        End If
    End Function
    Public Overridable Sub PositionPrüfen()

    End Sub
    ''' <summary>
    ''' DelPositionFormatText transforms text written to the XML; DelPositionGewaehlt decides
    ''' whether a position counts as chosen.
    ''' </summary>
    Public Delegate Function DelPositionFormatText(ByVal S As String) As String
    Public Delegate Function DelPositionGewaehlt(ByVal P As clsBaseProjektRegiePosition) As Boolean
End Class
