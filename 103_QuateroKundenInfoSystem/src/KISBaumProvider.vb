' Builds and drives the customer information tree. For each address from a search, or passed in
' directly, a background worker adds an address node and, beneath it, group nodes for project
' orders, Regie operations, cash receipts, price comparisons, debtors, creditors, orders,
' appointments and letters, each labelled with a count and usually a total. Every change to the
' TreeView is marshalled to the UI thread through Control.Invoke and the private delegates,
' because GenerateBaum runs on the worker thread. A group whose label ends in "..." is filled
' either at once during the build, when its load option from LoadVorgabewerte is set, or later by
' its Nachladen method on double-click or popup command. Clicking or keyboard-selecting a node
' passes its KISBaumTag to ShowDetailForm, which reuses or replaces the detail sub-form of the
' main form. The _Current* fields carry data fetched for a group label over to the immediate child
' load and are cleared afterwards, so later loads query again.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.KundenInfoSystem.Allgemein
Imports Quatero.Basis

Public Class KISBaumProvider
    Inherits KISBaumProviderBasis
    Implements IKISBaumProvider

    ''' <summary>
    ''' Bundles the address list and the filter flag into one object, because
    ''' BackgroundWorker.RunWorkerAsync accepts only a single argument; _BackgroundWorkerBaum_DoWork
    ''' casts it back and hands it to GenerateBaum.
    ''' </summary>
    Private Class GenerateBaumParameter
        Public Property BaumAdrList As AdresseCollection
        Public Property MitArtikelSucheFilter As Boolean
    End Class


    ''' <summary>
    ''' Standard numeric format "n" gives group separators and the culture's default number of
    ''' decimals. Under a German culture, for example, 1234.5 becomes "1.234,50", and
    ''' GetBetragFormatted then appends the home-currency code.
    ''' </summary>
    Private Const BETRAG_FORMAT As String = "n"
    ''' <summary>
    ''' The home-currency code is read once, by the field initializer, when the provider is
    ''' constructed. A later change of the home currency is not seen by this instance.
    ''' </summary>
    Private _HauswährungKennzeichen As String = Basis.Waehrung.GetHauswaehrung.WKZ

    ''' <summary>
    ''' Supplier order list fetched by BaumAddBestellungen for the group count. During an eager load
    ''' it is handed on to BaumBestellungenLieferantenNachladen, and it is set back to Nothing
    ''' afterwards, so a later user-triggered load queries again.
    ''' </summary>
    Private _CurrentBestellungenLieferanten As List(Of KISBestellung)
    ''' <summary>
    ''' Project order list kept for the same hand-over to BaumBestellungenKundenNachladen. Its count
    ''' is added to the Regie list's count for the customer order group label.
    ''' </summary>
    Private _CurrentBestellungenProjekt As List(Of KISBestellung)
    ''' <summary>
    ''' Regie order list, fetched and cleared together with the project list above.
    ''' </summary>
    Private _CurrentBestellungenRegie As List(Of KISBestellung)
    ''' <summary>
    ''' Project statistics loaded by BaumAddProjektaufträge for the group total and reused by
    ''' BaumProjektaufträgeNachladen. It is non-Nothing only while one project group is being built,
    ''' and BaumAddProjekt adds the current-status suffix only while it is set.
    ''' </summary>
    Private _CurrentAuftragsDaten As Projektauftrag.Datenzugriff.clsAuftragStatistikDaten

#Region "const"

    ''' <summary>
    ''' Registry key, under the KundenInfoSystem section, of the recent-address list. SucheStarten
    ''' and ShowAdressen add the number of the first shown address to it.
    ''' </summary>
    Public Const LAST_ADRESSE_KEY As String = "letzterKISKunde"

#End Region

    ''' <summary>
    ''' Host form. It supplies the detail holder, the navigator label and cancel button, the cursor,
    ''' and the SucheAbbrechenClicked flag that GenerateBaum polls between addresses.
    ''' </summary>
    Private WithEvents _MainForm As IBaumKISMainForm
    ''' <summary>
    ''' The tree being filled. WithEvents wires the mouse and selection handlers at the end of the
    ''' class to it.
    ''' </summary>
    Private WithEvents _Baum As System.Windows.Forms.TreeView
    ''' <summary>
    ''' Runs GenerateBaum off the UI thread. BaumAufbauenStarten enables cancellation on it and
    ''' waits for a running build to finish before starting the next one.
    ''' </summary>
    Private WithEvents _BackgroundWorkerBaum As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Optional parent node. When it is given, address nodes are added beneath it instead of at the
    ''' tree root, and _Baum_MouseDown ignores clicks.
    ''' </summary>
    Private _MainNode As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' Target of new address nodes. It starts at the tree root and is switched only by
    ''' SetProviderParameters.
    ''' </summary>
    Private _GenerateBaumOpt As GenerateBaumOption = GenerateBaumOption.AddElementsToBaum
    ''' <summary>
    ''' Search-field choice read from the registry in LoadVorgabewerte and passed to the address
    ''' search in SucheStarten.
    ''' </summary>
    Private _SuchFelderOption As AdrConnect.AdrSuchFelderOption
    ''' <summary>
    ''' Address of the tag last passed to ShowDetailForm, exposed read-only through SelAdresse.
    ''' </summary>
    Private _SelAdresse As Adresse
    ''' <summary>
    ''' Address list of the latest build, replaced by each call to BaumAufbauenStarten.
    ''' </summary>
    Private _SelAdressen As New AdresseCollection
    ''' <summary>
    ''' First address node created in the current build. BaumAufklappen keeps it expanded while
    ''' groups arrive, and GenerateBaum selects it at the end.
    ''' </summary>
    Private _FirstAdrNodeInBaum As System.Windows.Forms.TreeNode
    ''' <summary>
    ''' When True, the address node text comes from the global address-tree text setting instead of
    ''' number, search name and town.
    ''' </summary>
    Private _AdressBaumIndividuellerText As Boolean
    ''' <summary>
    ''' Font built in LoadVorgabewerte from registry values. It is applied to the whole tree only
    ''' when the tree root is the build target.
    ''' </summary>
    Private _AdressBaumFont As System.Drawing.Font
    ''' <summary>
    ''' Late-bound address display window. AdresseAnzeigen reuses it while it is still visible and
    ''' opens a new one otherwise.
    ''' </summary>
    Private _CurrentAnzeigeAdressForm As Object
    ''' <summary>
    ''' Whether the user may see purchase prices, taken from the access-right check in
    ''' LoadVorgabewerte and exposed for the detail forms.
    ''' </summary>
    Private _EKPreiseAnzeigen As Boolean
    ''' <summary>
    ''' Passed as the last argument of every project statistics query. The registry stores it as an
    ''' integer, and any non-zero value means True.
    ''' </summary>
    Private _ProjektAlleStatusAnzeigen As Boolean
    ''' <summary>
    ''' Per-group flags that decide whether a group's children are loaded during the build itself.
    ''' LoadVorgabewerte defaults each of them to True.
    ''' </summary>
    Private _BaumUnterelementeLadeOption As New KISBaumUnterelementeLadenOption

#Region "Enumerationen..."

    ''' <summary>
    ''' Kind of a tree node, stored in its KISBaumTag. ShowDetailForm, the popup builder and the
    ''' double-click handler all switch on it. Member names also appear in node keys and, through
    ''' ToString, in group labels such as "Termine (3)...", so renaming a member changes the visible
    ''' text.
    ''' </summary>
    Public Enum KISBaumElementOption
        Adresse
        Projektaufträge
        Projektart
        Projektauftrag
        Regievorgänge
        Regieart
        Regievorgang
        Kassenbelege
        Kassenbeleg
        PreisspiegelVorgänge
        PreisspiegelVorgang
        PreisspiegelBieter
        Debitoren
        Debitor
        Kreditoren
        Kreditor
        BestellungenLieferant
        BestellungenKunde
        BestellungenProjekt
        BestellungenRegie
        Bestellung
        Termine
        Termin
        Briefe
        Brief

    End Enum

    ''' <summary>
    ''' Chooses where address nodes go: the tree's root collection or the Nodes of _MainNode (see
    ''' GetStartNodeColl).
    ''' </summary>
    Public Enum GenerateBaumOption
        AddElementsToBaum
        AddElementsToMainNode
    End Enum

#End Region

#Region "Konstruktoren und Eigenschaften..."

    ''' <summary>
    ''' Parameterless form with no tree, node or main form. Init dereferences the tree, so
    ''' SetProviderParameters must supply one before Init is called.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Root-level variant. A Nothing main node already leaves the option at AddElementsToBaum, and
    ''' the assignment after the chained call confirms it.
    ''' </summary>
    Public Sub New(ByVal nBaum As System.Windows.Forms.TreeView, ByVal nMainForm As IBaumKISMainForm)
        Me.New(nBaum, Nothing, nMainForm)
        _GenerateBaumOpt = GenerateBaumOption.AddElementsToBaum
    End Sub

    ''' <summary>
    ''' The edit state starts enabled, and all three arguments are stored through
    ''' SetProviderParameters.
    ''' </summary>
    Public Sub New(ByVal nBaum As System.Windows.Forms.TreeView, ByVal nMainNode As System.Windows.Forms.TreeNode, ByVal nMainForm As IBaumKISMainForm)
        BearbeitenStatus = True
        SetProviderParameters(nBaum, nMainNode, nMainForm)
    End Sub

    ''' <summary>
    ''' Loads the settings before the image list is attached. _Baum must be set here, and the image
    ''' keys used when nodes are added ("Projekt", "Regie", "Leer" and so on) are looked up in this
    ''' menu image list.
    ''' </summary>
    Public Sub Init() Implements IKISBaumProvider.Init
        LoadVorgabewerte()
        _Baum.ImageList = DirectCast(Basis.App.Bilder, Basis.FormsCore.BilderCore).ImageListMenueImage
    End Sub

    ''' <summary>
    ''' Only a non-Nothing main node changes the build option, to AddElementsToMainNode. A later
    ''' call with Nothing stores the new references but leaves the option as it was.
    ''' </summary>
    Public Sub SetProviderParameters(ByVal nBaum As System.Windows.Forms.TreeView, ByVal nMainNode As System.Windows.Forms.TreeNode, ByVal nMainForm As IBaumKISMainForm) Implements IKISBaumProvider.SetProviderParameters
        If nMainNode IsNot Nothing Then _GenerateBaumOpt = GenerateBaumOption.AddElementsToMainNode
        _Baum = nBaum
        _MainNode = nMainNode
        _MainForm = nMainForm
    End Sub

    ''' <summary>
    ''' Returns the collection that receives address nodes and that BaumAufbauenStarten clears. It
    ''' returns Nothing when the chosen target is not set, so callers rely on the tree or main node
    ''' having been provided.
    ''' </summary>
    Public Function GetStartNodeColl() As System.Windows.Forms.TreeNodeCollection
        If _GenerateBaumOpt = GenerateBaumOption.AddElementsToBaum Then
            If _Baum IsNot Nothing Then Return _Baum.Nodes
        Else
            If _MainNode IsNot Nothing Then Return _MainNode.Nodes
        End If
        Return Nothing
    End Function

    Public ReadOnly Property SelAdresse As Adresse
        Get
            Return _SelAdresse
        End Get
    End Property

    Public ReadOnly Property EKPreiseAnzeigen As Boolean
        Get
            Return _EKPreiseAnzeigen
        End Get
    End Property

    Public ReadOnly Property ProjektAlleStatusAnzeigen As Boolean
        Get
            Return _ProjektAlleStatusAnzeigen
        End Get
    End Property

    ''' <summary>
    ''' Set to True in the constructor; the class itself never reads it.
    ''' </summary>
    Public Property BearbeitenStatus As Boolean Implements IKISBaumProvider.BearbeitenStatus

    ''' <summary>
    ''' Formats an amount with the "n" format and the home-currency code separated by a space. For
    ''' example, 1234.5 gives "1.234,50" plus the code under a German culture. All totals in node
    ''' labels pass through here.
    ''' </summary>
    Public Function GetBetragFormatted(ByVal Betrag As Double) As String
        Return String.Format("{0} {1}", Format(Betrag, BETRAG_FORMAT), _HauswährungKennzeichen)
    End Function

    ''' <summary>
    ''' Marker placed into group labels when the article-search filter restricts the data. The empty
    ''' alternative leaves labels unchanged.
    ''' </summary>
    Private Function GetArtikelSucheFilterText(ByVal MitArtikelSucheFilter As Boolean) As String
        If MitArtikelSucheFilter Then
            Return " (Filter aktiv) "
        Else
            Return ""
        End If
    End Function

#End Region

#Region "Baum erzeugen..."

    ''' <summary>
    ''' Runs on the worker thread. The label is either the custom text or Nummer, SuchName and Ort
    ''' joined by spaces, with the town left out when it is empty. Without the filter, the net total
    ''' revenue is appended. The node is created on the UI thread through Invoke and returned, so
    ''' the group methods can hang their nodes under it.
    ''' </summary>
    Private Function BaumAddAdresse(ByVal BaumAdr As Adresse, ByVal MitArtikelSucheFilter As Boolean) As TreeNode

        Dim ImageKey As String = "AdressenBlau"
        Dim NodeText As String = ""

        If _AdressBaumIndividuellerText = True Then
            NodeText = AdrGlobaleVorgaben.GetVorgabeAdressBaumText(BaumAdr)
        Else
            NodeText = BaumAdr.Nummer & " " & BaumAdr.SuchName & IIf(UtilString.IsStringLeer(BaumAdr.Ort), "", " " & BaumAdr.Ort)
        End If

        ' With the article filter active, no revenue query is made and the label carries no
        ' amount.
        If MitArtikelSucheFilter = False Then
            Dim Umsatz As Double = KISConnect.GetGesamtUmsatzKunde(BaumAdr, Nothing, True, True)
            NodeText = NodeText & ", Gesamtumsatz netto: " & GetBetragFormatted(Umsatz)
        End If

        ' The key follows the pattern "<Nummer>_<kind>KISBaum", e.g. "100_AdresseKISBaum" for
        ' address 100. Every node uses this pattern, so a key identifies only the kind and the
        ' address and repeats among siblings of the same kind.
        Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNode(AddressOf AddNodeToBaum), {BaumAdr.Nummer & "_" & KISBaumElementOption.Adresse.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Adresse)})


        Return NewNode


    End Function

    ''' <summary>
    ''' Adds the project group only when the count is positive. The label total is the sum of final
    ''' invoices, taken from a statistics query over the widest date range used in this file, for
    ''' this address and filter.
    ''' </summary>
    Private Sub BaumAddProjektaufträge(ByVal BaumAdr As Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal ParentNode As TreeNode)

        Dim AnzahlProjektaufträge As Integer = KISConnect.GetAnzahlProjektaufträge(BaumAdr, MitArtikelSucheFilter)

        If AnzahlProjektaufträge > 0 Then
            Dim ImageKey As String = "Projekt"

            ' The statistics object is stored in the field rather than a local so that an eager
            ' load below can reuse it instead of querying again.
            _CurrentAuftragsDaten = New Quatero.Projektauftrag.Datenzugriff.clsAuftragStatistikDaten
            _CurrentAuftragsDaten.DatenErmitteln("", #12/31/1899#, #12/31/2999#, BaumAdr.Nummer, MitArtikelSucheFilter, False, ProjektAlleStatusAnzeigen)

            ' Example label: "Projektaufträge (3), Gesamt: <amount> ..." with the filter marker
            ' before the dots when the filter is on. The trailing dots mark the group as not yet
            ' loaded.
            Dim nodeText As String = String.Format("{0} ({1}), Gesamt: {2} {3}...", KISBaumElementOption.Projektaufträge.ToString, AnzahlProjektaufträge, GetBetragFormatted(_CurrentAuftragsDaten.SummeSchlußrechnungen), GetArtikelSucheFilterText(MitArtikelSucheFilter))

            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Projektaufträge.ToString & "KISBaum", nodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Projektaufträge) With {.MitArtikelSucheFilter = MitArtikelSucheFilter}})

            'evtl. gleich Projektaufträge laden
            If _BaumUnterelementeLadeOption.ProjektaufträgeLaden = True Then
                ' Passing True marks a call from the worker thread: the cursor is not touched and
                ' the group is not expanded.
                Me.BaumProjektaufträgeNachladen(NewNode, True)
            End If

            'Daten ohne benötigt freigeben!
            _CurrentAuftragsDaten = Nothing

        End If

    End Sub

    ''' <summary>
    ''' Fills a project group node with one child per status that has records, and each status node
    ''' with its project nodes. It is called from the UI thread (double-click, popup) or from the
    ''' worker during the build (AsyncStartAufruf True), in which case cursor changes and expansion
    ''' are skipped. A node that already has children is left as it is; a group that received none
    ''' stays empty and is queried again on the next request.
    ''' </summary>
    Private Sub BaumProjektaufträgeNachladen(ByVal ProjekteNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If ProjekteNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The tag must be a KISBaumTag with an address. Otherwise nothing is loaded, but the
        ' cursor is still reset at the end.
        Dim Tag As KISBaumTag = TryCast(ProjekteNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            ' Loading only into an empty node keeps repeated double-clicks or popup commands from
            ' adding duplicate children.
            If ProjekteNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"

                'die Projektaufträge für die Such-Adresse..

                If _CurrentAuftragsDaten Is Nothing Then
                    ' Reached when the user triggers the load after the build, because the field
                    ' was cleared by then. The statistics are queried afresh, using the filter
                    ' stored in the tag.
                    _CurrentAuftragsDaten = New Quatero.Projektauftrag.Datenzugriff.clsAuftragStatistikDaten
                    _CurrentAuftragsDaten.DatenErmitteln("", #12/31/1899#, #12/31/2999#, Tag.BaumAdresse.Nummer, Tag.MitArtikelSucheFilter, False, ProjektAlleStatusAnzeigen)
                End If


                ' Eight status blocks follow in a fixed order: Materialbedarf, Blankett, Angebot,
                ' Auftrag, Abschlagsrechnung, Schlussrechnung, Gutschrift, Lieferschein; this
                ' order becomes the child order under the group. Each block adds a status node
                ' labelled with count and sum, then walks that status's records with its MoveFirst
                ' and MoveNext pair.
                If _CurrentAuftragsDaten.AnzahlMaterialbedarf > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Materialbedarfsliste) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlMaterialbedarf, .Umsatz = _CurrentAuftragsDaten.SummeMaterialbedarf})
                    If _CurrentAuftragsDaten.MoveFirstMaterialbedarf Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurMaterialbedarfDetails
                            ' A Nothing or empty detail collection ends the walk for this status.
                            ' Otherwise each record becomes one project node under the status
                            ' node.
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Materialbedarfsliste, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextMaterialbedarf()
                            If _CurrentAuftragsDaten.EOFMaterialbedarf Then
                            End If
                        Loop
                    End If
                End If

                If _CurrentAuftragsDaten.AnzahlBlankette > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Blankett) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlBlankette, .Umsatz = _CurrentAuftragsDaten.SummeBlankette})
                    ' For this status and the later ones, the EOF flag checked after MoveNext also
                    ' ends the walk, besides an empty detail collection.
                    If _CurrentAuftragsDaten.MoveFirstBlankett Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurBlankettDetails
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Blankett, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextBlankett()
                            If _CurrentAuftragsDaten.EOFBlankett Then
                                Exit Do
                            End If
                        Loop
                    End If
                End If

                If _CurrentAuftragsDaten.AnzahlAngebote > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Angebot) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlAngebote, .Umsatz = _CurrentAuftragsDaten.SummeAngebote})
                    If _CurrentAuftragsDaten.MoveFirstAngebot Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurAngebotDetails
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Angebot, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextAngebot()
                            If _CurrentAuftragsDaten.EOFAngebot Then
                                Exit Do
                            End If
                        Loop
                    End If
                End If

                If _CurrentAuftragsDaten.AnzahlAufträge > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Auftrag) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlAufträge, .Umsatz = _CurrentAuftragsDaten.SummeAufträge})
                    If _CurrentAuftragsDaten.MoveFirstAuftrag Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurAuftragDetails
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Auftrag, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextAuftrag()
                            If _CurrentAuftragsDaten.EOFAuftrag Then
                                Exit Do
                            End If
                        Loop
                    End If
                End If

                ' The ABRechnungen members of the statistics map to the Abschlagsrechnung status
                ' of the project kind.
                If _CurrentAuftragsDaten.AnzahlABRechnungen > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Abschlagsrechnung) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlABRechnungen, .Umsatz = _CurrentAuftragsDaten.SummeABRechnungen})
                    If _CurrentAuftragsDaten.MoveFirstABRechnung Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurABRechnungDetails
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Abschlagsrechnung, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextABRechnung()
                            If _CurrentAuftragsDaten.EOFABRechnung Then
                                Exit Do
                            End If
                        Loop
                    End If
                End If

                If _CurrentAuftragsDaten.AnzahlSchlußrechnungen > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Schlussrechnung) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlSchlußrechnungen, .Umsatz = _CurrentAuftragsDaten.SummeSchlußrechnungen})
                    If _CurrentAuftragsDaten.MoveFirstSchlußrechnung Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurSchlußrechnungDetails
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Schlussrechnung, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextSchlußrechnung()
                            If _CurrentAuftragsDaten.EOFSchlußrechnung Then
                                Exit Do
                            End If
                        Loop
                    End If
                End If

                If _CurrentAuftragsDaten.AnzahlGutschriften > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Gutschrift) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlGutschriften, .Umsatz = _CurrentAuftragsDaten.SummeGutschriften})
                    If _CurrentAuftragsDaten.MoveFirstGutschrift Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurGutschriftDetails
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Gutschrift, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextGutschrift()
                            If _CurrentAuftragsDaten.EOFGutschrift Then
                                Exit Do
                            End If
                        Loop
                    End If
                End If

                If _CurrentAuftragsDaten.AnzahlLieferscheine > 0 Then
                    Dim NewNode As System.Windows.Forms.TreeNode = BaumAddProjektStatusElement(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, ProjekteNode, New KISProjektauftrag.ProjektArt(KISProjektauftrag.ProjektArt.ProjektStatus.Lieferschein) With {.AnzahlVorhanden = _CurrentAuftragsDaten.AnzahlLieferscheine, .Umsatz = _CurrentAuftragsDaten.SummeLieferscheine})
                    If _CurrentAuftragsDaten.MoveFirstLieferschein Then
                        Do
                            'Nodes mit projekten hinzufügen
                            Dim ProjektInfoColl As Collection = _CurrentAuftragsDaten.GetCurLieferscheinDetails
                            If ProjektInfoColl IsNot Nothing AndAlso ProjektInfoColl.Count > 0 Then
                                Me.BaumAddProjekt(Tag.BaumAdresse, NewNode, KISProjektauftrag.ProjektArt.ProjektStatus.Lieferschein, ProjektInfoColl)
                            Else
                                Exit Do
                            End If
                            _CurrentAuftragsDaten.MoveNextLieferschein()
                            If _CurrentAuftragsDaten.EOFLieferschein Then
                                Exit Do
                            End If
                        Loop
                    End If
                End If

                'Daten ohne benötigt freigeben!
                _CurrentAuftragsDaten = Nothing

                ' Removes the "..." marker now that children exist. Replace removes every
                ' occurrence, so "Termine (2)..." becomes "Termine (2)". The new text is set on
                ' the UI thread.
                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {ProjekteNode, (ProjekteNode.Text.Replace("...", ""))})

                ' Only a user-triggered load expands the group; during the build the worker leaves
                ' expansion to BaumAufklappen.
                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {ProjekteNode})
                End If

            End If


        End If

        ' Resets the cursor only in the case where it was set to the wait cursor at the start.
        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Creates the per-status node under a project group, labelled e.g. "&lt;Bezeichnung&gt; (4)
    ''' Gesamt: &lt;amount&gt;". The ProjektArt object goes into the tag, so ShowDetailForm can show
    ''' only the projects of that status.
    ''' </summary>
    Private Function BaumAddProjektStatusElement(ByVal BaumAdr As Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal ParentNode As TreeNode, ByVal ProjektArt As KISProjektauftrag.ProjektArt) As TreeNode

        Dim ImageKey As String = "Leer"

        Dim NodeText As String = String.Format("{0} ({1})  Gesamt: {2}", ProjektArt.GetBezeichnung, ProjektArt.AnzahlVorhanden, GetBetragFormatted(ProjektArt.Umsatz))
        Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Projektart.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Projektart, ProjektArt) With {.MitArtikelSucheFilter = MitArtikelSucheFilter}})

        Return NewNode

    End Function

    ''' <summary>
    ''' ProjektInfoColl enthält die Elemente:
    ''' "AuftragNr", "Nr", "VorgangDatum", "Bez", "Betrag"
    ''' </summary>
    ''' <param name="BaumAdr"></param>
    ''' <param name="ParentNode"></param>
    ''' <param name="ProjektArtStatus"></param>
    ''' <param name="ProjektInfoColl"></param>
    ''' <remarks></remarks>
    Private Sub BaumAddProjekt(ByVal BaumAdr As Adresse, ByVal ParentNode As TreeNode, ByVal ProjektArtStatus As KISProjektauftrag.ProjektArt.ProjektStatus, ByVal ProjektInfoColl As Collection)

        ' Besides the keys listed in the summary, the code also reads UseNACHTRKZ, NACHTRKZ and
        ' isAktStatus from the collection.
        Dim ImageKey As String = "Leer"

        Dim NewProjektAuftrag As New KISProjektauftrag(UtilString.NZ(ProjektInfoColl("AuftragNr")))
        NewProjektAuftrag.NummerNachArt = UtilString.NZ(ProjektInfoColl("Nr"))
        NewProjektAuftrag.UseNACHTRKZ = UtilBool.NZ(ProjektInfoColl("UseNACHTRKZ"))
        NewProjektAuftrag.NACHTRKZ = UtilString.NZ(ProjektInfoColl("NACHTRKZ"))
        ' A missing date falls back to the same sentinel date that the label code below treats as
        ' "no date".
        NewProjektAuftrag.VorgangDatum = UtilDate.NZ(ProjektInfoColl("VorgangDatum"), #12/31/1899#)
        NewProjektAuftrag.Bezeichnung = UtilString.NZ(ProjektInfoColl("Bez"))
        NewProjektAuftrag.Umsatz = UtilDouble.NZ(ProjektInfoColl("Betrag"))
        NewProjektAuftrag.ElementStatus = ProjektArtStatus

        ' Tells whether this record's status is the project's current one. When it is not, the
        ' current status is looked up and appended to the label.
        Dim IstAktuellerProjektStatus As Boolean = UtilBool.NZ(ProjektInfoColl("isAktStatus"))

        Dim NrNachProjektArt As String = ""

        If Not (UtilString.IsStringLeer(NewProjektAuftrag.NummerNachArt)) Then
            NrNachProjektArt = ", " & NewProjektAuftrag.NummerNachArt
        End If

        Dim VorgangDatum As String = ""

        ' The sentinel date means no date is shown. Any other date adds " vom " followed by the
        ' short date string.
        If NewProjektAuftrag.VorgangDatum <> #12/31/1899# Then
            VorgangDatum = " vom " & NewProjektAuftrag.VorgangDatum.ToShortDateString
        End If
        Dim Beschreibung As String = ""

        If Not (UtilString.IsStringLeer(NewProjektAuftrag.Bezeichnung)) Then
            Beschreibung = ", " & NewProjektAuftrag.Bezeichnung
        End If

        Dim StatusAuftrag As String = ""
        ' Relies on _CurrentAuftragsDaten, which is set only while a project group is being
        ' filled. In that case the status is turned into text by AB_GetStringFromStatus, and an
        ' empty text adds nothing.
        If IstAktuellerProjektStatus = False AndAlso _CurrentAuftragsDaten IsNot Nothing Then
            StatusAuftrag = evrovanProjektauftrag.AB_GetStringFromStatus(_CurrentAuftragsDaten.Auftrag_AktuellerStatus(NewProjektAuftrag.AuftragNr))
            If Not UtilString.IsStringLeer(StatusAuftrag) Then StatusAuftrag = String.Format(", Aktuell: {0}", StatusAuftrag)
        End If

        ' Example: AuftragNr "A1", Nr "R5", Bez "Dach" and a non-current status give "A1, R5 vom
        ' <date>, Dach, Betrag: <amount>, Aktuell: <status>". Empty parts drop out together with
        ' their separators.
        Dim NodeText As String = String.Format("{0}{1}{2}{3}, Betrag: {4}{5}", NewProjektAuftrag.AuftragNr, NrNachProjektArt, VorgangDatum, Beschreibung, GetBetragFormatted(NewProjektAuftrag.Umsatz), StatusAuftrag)
        ' The tag carries the KISProjektauftrag, which ShowDetailForm passes to the single-project
        ' form.
        _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Projektauftrag.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Projektauftrag, NewProjektAuftrag)})

    End Sub


    ''' <summary>
    ''' Adds the Regie group only when the count is positive. The label total comes from
    ''' GetRegieJahresUmsatz, called with the group-wide arguments shown, and the trailing dots mark
    ''' the group as unloaded.
    ''' </summary>
    Private Sub BaumAddRegievorgänge(ByVal BaumAdr As Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal ParentNode As TreeNode)

        Dim AnzahlRegievorgänge As Integer = KISConnect.GetAnzahlRegieaufträge(BaumAdr, MitArtikelSucheFilter)

        If AnzahlRegievorgänge > 0 Then

            Dim ImageKey As String = "Regie"
            Dim NodeText As String

            Dim Umsatz As Double = KISConnect.GetRegieJahresUmsatz(BaumAdr, MitArtikelSucheFilter, -1, "")
            NodeText = String.Format("{0} ({1}), Gesamt: {2} {3}...", KISBaumElementOption.Regievorgänge.ToString, AnzahlRegievorgänge, GetBetragFormatted(Umsatz), GetArtikelSucheFilterText(MitArtikelSucheFilter))

            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Regievorgänge.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Regievorgänge) With {.MitArtikelSucheFilter = MitArtikelSucheFilter}})

            'evtl. gleich Regievorgänge laden
            If _BaumUnterelementeLadeOption.RegievorgängeLaden = True Then
                Me.BaumRegievorgängeNachladen(NewNode, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills a Regie group with two levels: one node per Regie kind, and under it one node per
    ''' operation. Revenue is queried once per kind and once per operation, so two kinds with 3 and
    ''' 5 operations cause 2 + 8 revenue queries plus one operation-list query per kind. The thread,
    ''' empty-node and cursor rules match the project load.
    ''' </summary>
    Private Sub BaumRegievorgängeNachladen(ByVal RegievorgängeNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If RegievorgängeNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(RegievorgängeNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If RegievorgängeNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"
                Dim NodeText As String

                'die Regiearten für die Such-Adresse...
                Dim RVColl As List(Of KISRegieauftrag.RegieArt) = KISConnect.GetRegieArtenZuKunde(Tag.BaumAdresse, Tag.MitArtikelSucheFilter)
                Dim Umsatz As Double
                For Each RVArt As KISRegieauftrag.RegieArt In RVColl
                    Umsatz = KISConnect.GetRegieJahresUmsatz(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, RVArt.Art, "")
                    ' Kind label, e.g. "<Bezeichnung> (5)  Gesamt: <amount>". The RegieArt object
                    ' is stored in the tag for the per-kind detail view.
                    NodeText = String.Format("{0} ({1})  Gesamt: {2}", RVArt.GetBezeichnung, RVArt.AnzahlVorhanden, GetBetragFormatted(Umsatz))

                    Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {RegievorgängeNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Regieart.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Regieart, RVArt) With {.MitArtikelSucheFilter = Tag.MitArtikelSucheFilter}})

                    Dim RegieaufträgeColl As List(Of KISRegieauftrag) = KISConnect.GetRegieaufträgeZuKundeUndArt(Tag.BaumAdresse, RVArt.Art, Tag.MitArtikelSucheFilter)
                    For Each Auftrag As KISRegieauftrag In RegieaufträgeColl
                        Umsatz = KISConnect.GetRegieJahresUmsatz(Tag.BaumAdresse, Tag.MitArtikelSucheFilter, RVArt.Art, Auftrag.Nummer)
                        ' Operation label: number, number by kind, " vom " with the date, and the
                        ' amount from the per-operation revenue query.
                        NodeText = String.Format("{0}, {1} vom {2}, Betrag: {3}", Auftrag.Nummer, Auftrag.NummerNachArt, Auftrag.GetDatum.ToShortDateString, GetBetragFormatted(Umsatz))

                        ' The internal info is appended only when it is not empty.
                        If Not (UtilString.IsStringLeer(Auftrag.InterneInfo)) Then
                            NodeText = NodeText & String.Format(", Info: {0}", Auftrag.InterneInfo)
                        End If

                        _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {NewNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Regievorgang.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Regievorgang, Auftrag)})

                    Next

                Next

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {RegievorgängeNode, (RegievorgängeNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {RegievorgängeNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Adds the cash receipt group when the address has any receipts. With the filter the label
    ''' shows only the count; without it, it shows the current year's revenue.
    ''' </summary>
    Private Sub BaumAddKassenbelege(ByVal BaumAdr As Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal ParentNode As TreeNode)

        'für jede Adresse -> Kassenbelege eintragen
        Dim AnzahlKassenbelege As Integer = KISConnect.GetAnzahlKassenbelege(BaumAdr, MitArtikelSucheFilter)

        If AnzahlKassenbelege > 0 Then

            Dim ImageKey As String = "KasseModul"
            Dim NodeText As String
            Dim NewNode As System.Windows.Forms.TreeNode
            If MitArtikelSucheFilter Then
                NodeText = String.Format("{0} ({1}){2}...", KISBaumElementOption.Kassenbelege.ToString, AnzahlKassenbelege, GetArtikelSucheFilterText(MitArtikelSucheFilter))
            Else
                ' The range covers the current calendar year, from its first day to the last
                ' second of its last day, so the label shows year-to-date revenue.
                Dim DRange As New DateRange(New Date(Date.Today.Year, 1, 1), New Date(Date.Today.Year, 12, 31, 23, 59, 59))
                Dim Umsatz As Double = KISConnect.GetGesamtUmsatzKunde(BaumAdr, DRange, False, True)
                NodeText = String.Format("{0} ({1}), Jahresumsatz: {2} {3}...", KISBaumElementOption.Kassenbelege.ToString, AnzahlKassenbelege, GetBetragFormatted(Umsatz), GetArtikelSucheFilterText(MitArtikelSucheFilter))
            End If
            NewNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Kassenbelege.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Kassenbelege) With {.MitArtikelSucheFilter = MitArtikelSucheFilter}})
            'evtl. gleich Kassenbelege laden
            If _BaumUnterelementeLadeOption.KassenbelegeLaden Then
                Me.BaumKassenbelegeNachladen(NewNode, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds one node per cash receipt, labelled with receipt number, date and payment amount. It
    ''' follows the same thread, empty-node and cursor rules as the other Nachladen methods.
    ''' </summary>
    Private Sub BaumKassenbelegeNachladen(ByVal KassenbelegeNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If KassenbelegeNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(KassenbelegeNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If KassenbelegeNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"
                Dim NodeText As String

                'Kassenbelege hinzufügen
                Dim Belege As List(Of KISKassenbeleg) = KISConnect.GetKassenBelege(Tag.BaumAdresse, Tag.MitArtikelSucheFilter)
                For Each Beleg As KISKassenbeleg In Belege
                    NodeText = String.Format("Kassenbeleg {0} vom {1}, Betrag: {2}", Beleg.BelegNr, Beleg.Datum.ToShortDateString, GetBetragFormatted(Beleg.ZahlungsBetrag))

                    _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {KassenbelegeNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Kassenbeleg.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Kassenbeleg, Beleg)})

                Next

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {KassenbelegeNode, (KassenbelegeNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {KassenbelegeNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Debtor group, shown with its open amount. It takes no filter argument, and GenerateBaum
    ''' calls it only when the article filter is off.
    ''' </summary>
    Private Sub BaumAddDebitoren(ByVal BaumAdr As Adresse, ByVal ParentNode As TreeNode)

        'für jede Adresse -> Debitoren eintragen
        Dim AnzahlDebitoren As Integer = KISConnect.GetAnzahlDebitoren(BaumAdr)

        If AnzahlDebitoren > 0 Then

            Dim ImageKey As String = "Debitor"
            Dim NodeText As String
            Dim Umsatz As Double = KISConnect.GetDebitorenOffenKunde(BaumAdr)
            ' Example label: "Debitoren (2), Offen: <amount> ...". The space before the dots
            ' remains after they are removed.
            NodeText = String.Format("{0} ({1}), Offen: {2} ...", KISBaumElementOption.Debitoren.ToString, AnzahlDebitoren, GetBetragFormatted(Umsatz))

            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Debitoren.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Debitoren)})

            'evtl. gleich Debitoren laden
            If _BaumUnterelementeLadeOption.DebitorenLaden = True Then
                Me.BaumDebitorenNachladen(NewNode, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' One node per debtor record, labelled with kind description, invoice number, invoice date and
    ''' gross amount; the record goes into the tag for the single-debtor form.
    ''' </summary>
    Private Sub BaumDebitorenNachladen(ByVal DebitorenNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If DebitorenNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(DebitorenNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If DebitorenNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"
                Dim NodeText As String

                'Debitoren hinzufügen
                Dim Debitoren As List(Of KISDebitor) = KISConnect.GetDebitoren(Tag.BaumAdresse)
                For Each Debitor As KISDebitor In Debitoren
                    NodeText = String.Format("{0} {1} vom {2}, Betrag: {3}", Debitor.GetArtBezeichnung, Debitor.RechNr, Debitor.RechDatum.ToShortDateString, GetBetragFormatted(Debitor.BetragBrutto))

                    _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {DebitorenNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Debitor.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Debitor, Debitor)})

                Next

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {DebitorenNode, (DebitorenNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {DebitorenNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Creditor group for the address as a supplier, shown with its open amount. Like the debtors,
    ''' it is built only when the article filter is off.
    ''' </summary>
    Private Sub BaumAddKreditorenLieferanten(ByVal BaumAdr As Adresse, ByVal ParentNode As TreeNode)

        'für jede Adresse -> Kreditoren eintragen
        Dim AnzahlKreditoren As Integer = KISConnect.GetAnzahlKreditoren(BaumAdr)

        If AnzahlKreditoren > 0 Then

            Dim ImageKey As String = "Kreditor"
            Dim NodeText As String
            Dim Umsatz As Double = KISConnect.GetKreditorenOffenLieferant(BaumAdr)
            ' The prefix and the enum name together give labels like "Lieferanten Kreditoren (2),
            ' Offen: <amount> ...".
            NodeText = String.Format("Lieferanten {0} ({1}), Offen: {2} ...", KISBaumElementOption.Kreditoren.ToString, AnzahlKreditoren, GetBetragFormatted(Umsatz))

            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Kreditoren.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Kreditoren)})

            'evtl. gleich Kreditoren laden
            If _BaumUnterelementeLadeOption.KreditorenLaden = True Then
                Me.BaumKreditorenNachladen(NewNode, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' One node per creditor record, labelled with kind description, invoice number, invoice date
    ''' and gross amount.
    ''' </summary>
    Private Sub BaumKreditorenNachladen(ByVal KreditorenNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If KreditorenNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(KreditorenNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If KreditorenNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"
                Dim NodeText As String
                'Kreditoren hinzufügen
                Dim Kreditoren As List(Of KISKreditor) = KISConnect.GetKreditoren(Tag.BaumAdresse)
                For Each Kreditor As KISKreditor In Kreditoren
                    NodeText = String.Format("{0} {1} vom {2}, Betrag: {3}", Kreditor.GetArtBezeichnung, Kreditor.RechNr, Kreditor.RechDatum.ToShortDateString, GetBetragFormatted(Kreditor.BetragBrutto))

                    _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {KreditorenNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Kreditor.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Kreditor, Kreditor)})

                Next

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {KreditorenNode, (KreditorenNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {KreditorenNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Builds up to two order groups: supplier orders, and customer orders made up of project and
    ''' Regie orders. Each list is fetched once here for the count and reused by the eager load,
    ''' then cleared.
    ''' </summary>
    Private Sub BaumAddBestellungen(ByVal BaumAdr As Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal ParentNode As TreeNode)

        _CurrentBestellungenLieferanten = KISConnect.GetBestellungen(BaumAdr, KISConnect.GetBestellungenOption.Lieferant, MitArtikelSucheFilter)
        Dim AnzahlBestellungen As Integer = _CurrentBestellungenLieferanten.Count
        If AnzahlBestellungen > 0 Then
            Dim ImageKey As String = "Bestellwesen"
            ' Example label: "Lieferanten Bestellungen (4)..." with the filter marker before the
            ' dots when the filter is active.
            Dim NodeText As String = String.Format("Lieferanten Bestellungen ({0}){1}...", AnzahlBestellungen, GetArtikelSucheFilterText(MitArtikelSucheFilter))
            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.BestellungenLieferant.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.BestellungenLieferant) With {.MitArtikelSucheFilter = MitArtikelSucheFilter}})
            'evtl. gleich Bestellungen laden
            If _BaumUnterelementeLadeOption.BestellungenLaden = True Then
                Me.BaumBestellungenLieferantenNachladen(NewNode, True)
            End If
        End If
        ' Cleared whether or not the eager load used the list, so a user-triggered load later
        ' queries the current data.
        _CurrentBestellungenLieferanten = Nothing

        _CurrentBestellungenProjekt = KISConnect.GetBestellungen(BaumAdr, KISConnect.GetBestellungenOption.Projekt, MitArtikelSucheFilter)
        _CurrentBestellungenRegie = KISConnect.GetBestellungen(BaumAdr, KISConnect.GetBestellungenOption.Regie, MitArtikelSucheFilter)
        ' The customer count is the sum of both lists. For example, 2 project and 3 Regie orders
        ' give "Kunden Bestellungen (5)...".
        AnzahlBestellungen = _CurrentBestellungenProjekt.Count + _CurrentBestellungenRegie.Count
        If AnzahlBestellungen > 0 Then
            'für die Such-Adresse sind Bestellungen vorhanden

            Dim ImageKey As String = "Bestellwesen"
            Dim NodeText As String = String.Format("Kunden Bestellungen ({0}){1}...", AnzahlBestellungen, GetArtikelSucheFilterText(MitArtikelSucheFilter))

            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.BestellungenKunde.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.BestellungenKunde) With {.MitArtikelSucheFilter = MitArtikelSucheFilter}})

            'evtl. gleich Bestellungen laden
            If _BaumUnterelementeLadeOption.BestellungenLaden = True Then
                Me.BaumBestellungenKundenNachladen(NewNode, True)
            End If

        End If
        ' Both lists are cleared even when no customer group was added.
        _CurrentBestellungenProjekt = Nothing
        _CurrentBestellungenRegie = Nothing

    End Sub

    ''' <summary>
    ''' Fills a customer order group with up to two intermediate nodes, project and Regie. Each is
    ''' created only when its list is non-empty and carries one node per order. The thread,
    ''' empty-node and cursor rules match the other Nachladen methods.
    ''' </summary>
    Private Sub BaumBestellungenKundenNachladen(ByVal BestellungenNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If BestellungenNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(BestellungenNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If BestellungenNode.Nodes.Count = 0 Then

                ' Uses the list left by BaumAddBestellungen during an eager load; otherwise, after
                ' the build, the list is queried here with the tag's filter.
                If _CurrentBestellungenProjekt Is Nothing Then _CurrentBestellungenProjekt = KISConnect.GetBestellungen(Tag.BaumAdresse, KISConnect.GetBestellungenOption.Projekt, Tag.MitArtikelSucheFilter)
                Dim ImageKey As String = "Leer"
                Dim NodeText As String
                Dim Anzahl As Integer = _CurrentBestellungenProjekt.Count
                If Anzahl > 0 Then
                    NodeText = String.Format("Projekt Bestellungen ({0})", Anzahl)
                    Dim ProjBestNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {BestellungenNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.BestellungenProjekt.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.BestellungenProjekt) With {.MitArtikelSucheFilter = Tag.MitArtikelSucheFilter}})
                    For Each Bestellung As KISBestellung In _CurrentBestellungenProjekt
                        ' Order label: kind, number and " vom " with the order date; a non-empty
                        ' Bezeichnung is appended after a comma.
                        NodeText = String.Format("{0} {1} vom {2}", Bestellung.BestellArt, Bestellung.Nummer, Bestellung.BestellDatum.ToShortDateString)
                        If Not (UtilString.IsStringLeer(Bestellung.Bezeichnung)) Then
                            NodeText = NodeText & String.Format(", {0}", Bestellung.Bezeichnung)
                        End If
                        _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ProjBestNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Bestellung.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Bestellung, Bestellung)})
                    Next
                End If
                ' Cleared right after use, so the next load of another group queries fresh data.
                _CurrentBestellungenProjekt = Nothing

                ' The Regie list follows the same reuse-or-query rule as the project list.
                If _CurrentBestellungenRegie Is Nothing Then _CurrentBestellungenRegie = KISConnect.GetBestellungen(Tag.BaumAdresse, KISConnect.GetBestellungenOption.Regie, Tag.MitArtikelSucheFilter)
                Anzahl = _CurrentBestellungenRegie.Count
                If Anzahl > 0 Then
                    NodeText = String.Format("Regie Bestellungen ({0})", Anzahl)
                    Dim RegieBestNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {BestellungenNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.BestellungenRegie.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.BestellungenRegie) With {.MitArtikelSucheFilter = Tag.MitArtikelSucheFilter}})
                    For Each Bestellung As KISBestellung In _CurrentBestellungenRegie
                        NodeText = String.Format("{0} {1} vom {2}", Bestellung.BestellArt, Bestellung.Nummer, Bestellung.BestellDatum.ToShortDateString)
                        If Not (UtilString.IsStringLeer(Bestellung.Bezeichnung)) Then
                            NodeText = NodeText & String.Format(", {0}", Bestellung.Bezeichnung)
                        End If
                        _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {RegieBestNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Bestellung.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Bestellung, Bestellung)})
                    Next
                End If
                _CurrentBestellungenRegie = Nothing

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {BestellungenNode, (BestellungenNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {BestellungenNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Fills a supplier order group with one node per order, directly under the group, reusing the
    ''' list from the build when it is still present.
    ''' </summary>
    Private Sub BaumBestellungenLieferantenNachladen(ByVal BestellungenNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If BestellungenNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(BestellungenNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If BestellungenNode.Nodes.Count = 0 Then

                If _CurrentBestellungenLieferanten Is Nothing Then _CurrentBestellungenLieferanten = KISConnect.GetBestellungen(Tag.BaumAdresse, KISConnect.GetBestellungenOption.Lieferant, Tag.MitArtikelSucheFilter)
                Dim ImageKey As String = "Leer"
                Dim NodeText As String
                For Each Bestellung As KISBestellung In _CurrentBestellungenLieferanten
                    NodeText = String.Format("{0} {1} vom {2}", Bestellung.BestellArt, Bestellung.Nummer, Bestellung.BestellDatum.ToShortDateString)
                    If Not (UtilString.IsStringLeer(Bestellung.Bezeichnung)) Then
                        NodeText = NodeText & String.Format(", {0}", Bestellung.Bezeichnung)
                    End If
                    _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {BestellungenNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Bestellung.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Bestellung, Bestellung)})
                Next
                ' Cleared after the nodes are added; BaumAddBestellungen clears it again in case
                ' this method did not run.
                _CurrentBestellungenLieferanten = Nothing

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {BestellungenNode, (BestellungenNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {BestellungenNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Adds the price comparison group when the count for the address and filter is positive; its
    ''' label carries only the count.
    ''' </summary>
    Private Sub BaumAddPreisspiegel(ByVal BaumAdr As Adresse, ByVal MitArtikelSucheFilter As Boolean, ByVal ParentNode As TreeNode)

        'für die Such-Adresse sind Preisspiegelvorgänge vorhanden
        Dim AnzahlPreisspVorgänge As Integer = KISConnect.GetAnzahlPreisspiegelVorgänge(BaumAdr, MitArtikelSucheFilter)

        If AnzahlPreisspVorgänge > 0 Then
            Dim ImageKey As String = "Preisspiegel"
            Dim NodeText As String = String.Format("Preisspiegelvorgänge ({0}){1}...", AnzahlPreisspVorgänge, GetArtikelSucheFilterText(MitArtikelSucheFilter))

            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.PreisspiegelVorgänge.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.PreisspiegelVorgänge) With {.MitArtikelSucheFilter = MitArtikelSucheFilter}})

            'evtl. gleich Preisspiegel laden
            If _BaumUnterelementeLadeOption.PreisspiegelLaden = True Then
                Me.BaumPreisspiegelNachladen(NewNode, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills a price comparison group with one node per operation and, under each, one node per
    ''' bidder with the bidder's total price. The thread, empty-node and cursor rules match the
    ''' other Nachladen methods.
    ''' </summary>
    Private Sub BaumPreisspiegelNachladen(ByVal PreisspiegelNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If PreisspiegelNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(PreisspiegelNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If PreisspiegelNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"
                Dim NodeText As String
                Dim VorgangsColl As List(Of KISPreisspiegelVorgang) = KISConnect.GetPreisspiegelVorgänge(Tag.BaumAdresse, Tag.MitArtikelSucheFilter)
                For Each NewVorgang As KISPreisspiegelVorgang In VorgangsColl
                    ' Operation label: "Vorgang <Nummer> vom <date>", plus the description when it
                    ' is not empty.
                    NodeText = String.Format("Vorgang {0} vom {1}", NewVorgang.Nummer, NewVorgang.ErfassungsDatum.ToShortDateString)
                    If Not (UtilString.IsStringLeer(NewVorgang.Bezeichnung)) Then
                        NodeText = NodeText & String.Format(", {0}", NewVorgang.Bezeichnung)
                    End If
                    Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {PreisspiegelNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.PreisspiegelVorgang.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.PreisspiegelVorgang, NewVorgang)})

                    ' Bidders are taken from the operation object itself, not from a separate
                    ' KISConnect call.
                    Dim BieterColl As List(Of KISPreisspiegelVorgang.KISBieter) = NewVorgang.GetBieter
                    For Each Bieter As KISPreisspiegelVorgang.KISBieter In BieterColl
                        ' Bidder label, e.g. "Bieter 3, Gesamt <amount>"; the bidder object goes
                        ' into the tag for the bidder detail form.
                        NodeText = String.Format("Bieter {0}, Gesamt {1}", Bieter.BieterNummer, GetBetragFormatted(Bieter.GesamtPreis))
                        _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {NewNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.PreisspiegelBieter.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.PreisspiegelBieter, Bieter)})
                    Next
                Next

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {PreisspiegelNode, (PreisspiegelNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {PreisspiegelNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub


    ''' <summary>
    ''' Appointment group with only a count in its label. GenerateBaum calls it only when the
    ''' article filter is off.
    ''' </summary>
    Private Sub BaumAddTermine(ByVal BaumAdr As Adresse, ByVal ParentNode As TreeNode)

        Dim AnzahlTermine As Integer = KISConnect.GetAnzahlTermine(BaumAdr)

        If AnzahlTermine > 0 Then

            Dim ImageKey As String = "Terminplaner"
            Dim NodeText As String = String.Format("{0} ({1})...", KISBaumElementOption.Termine.ToString, AnzahlTermine)
            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Termine.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Termine)})
            'evtl. gleich Termine laden
            If _BaumUnterelementeLadeOption.TermineLaden = True Then
                Me.BaumTermineNachladen(NewNode, True)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the appointment group with one node per appointment, labelled with start date and a
    ''' shortened description.
    ''' </summary>
    Private Sub BaumTermineNachladen(ByVal TermineNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If TermineNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(TermineNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If TermineNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"
                Dim NodeText As String
                Dim TermineColl As List(Of KISTermin) = KISConnect.GetTermine(Tag.BaumAdresse)
                For Each Termin As KISTermin In TermineColl
                    ' Shortens the description to 25 characters and marks the cut. For example, a
                    ' 30-character text keeps its first 25 characters followed by "...", while a
                    ' 20-character text stays as it is.
                    Dim Beschreibung As String = UtilString.Left(Termin.Beschreibung, 25)
                    If Termin.Beschreibung.Length > 25 Then Beschreibung = Beschreibung & "..."
                    ' The comma separator is added only when there is text, so an appointment
                    ' without a description reads "Termin vom <date>".
                    If Not (UtilString.IsStringLeer(Beschreibung)) Then Beschreibung = String.Format(", {0}", Beschreibung)
                    NodeText = String.Format("Termin vom {0}{1}", Termin.Anfang.ToShortDateString, Beschreibung)
                    _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {TermineNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Termin.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Termin, Termin)})
                Next

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {TermineNode, (TermineNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {TermineNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default


    End Sub


    ''' <summary>
    ''' Letter group with only a count in its label, built only when the article filter is off.
    ''' </summary>
    Private Sub BaumAddBriefe(ByVal BaumAdr As Adresse, ByVal ParentNode As TreeNode)

        Dim AnzahlBriefe As Integer = KISConnect.GetAnzahlBriefe(BaumAdr)

        If AnzahlBriefe > 0 Then

            Dim ImageKey As String = "Brief"
            Dim NodeText As String = String.Format("{0} ({1})...", KISBaumElementOption.Briefe.ToString, AnzahlBriefe)
            Dim NewNode As System.Windows.Forms.TreeNode = _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {ParentNode, BaumAdr.Nummer & "_" & KISBaumElementOption.Briefe.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(BaumAdr, ImageKey, KISBaumElementOption.Briefe)})
            'evtl. gleich Briefe laden
            If _BaumUnterelementeLadeOption.BriefeLaden = True Then
                Me.BaumBriefeNachladen(NewNode, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the letter group with one node per letter, labelled with its id, date and a shortened
    ''' subject.
    ''' </summary>
    Private Sub BaumBriefeNachladen(ByVal BriefeNode As TreeNode, Optional ByVal AsyncStartAufruf As Boolean = False)

        If BriefeNode Is Nothing Then Exit Sub

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim Tag As KISBaumTag = TryCast(BriefeNode.Tag, KISBaumTag)

        If Tag IsNot Nothing AndAlso Tag.BaumAdresse IsNot Nothing Then 'für RAD bei Formular Design Mode 

            If BriefeNode.Nodes.Count = 0 Then

                Dim ImageKey As String = "Leer"
                Dim NodeText As String
                Dim BriefeColl As List(Of KISBrief) = KISConnect.GetBriefe(Tag.BaumAdresse)
                'Briefe hinzufügen
                For Each Brief As KISBrief In BriefeColl
                    ' The subject is shortened like appointment descriptions: the first 25
                    ' characters, then "..." when the original was longer.
                    Dim Betreff As String = UtilString.Left(Brief.Betreff, 25)
                    If Brief.Betreff.Length > 25 Then Betreff = Betreff & "..."
                    If Not (UtilString.IsStringLeer(Betreff)) Then Betreff = String.Format(", {0}", Betreff)
                    NodeText = String.Format("Brief {0} vom {1}{2}", Brief.BriefID, Brief.Datum.ToShortDateString, Betreff)
                    _Baum.Invoke(New DelTreeViewAddNodeToBaumNode(AddressOf AddNodeToBaumNode), {BriefeNode, Tag.BaumAdresse.Nummer & "_" & KISBaumElementOption.Brief.ToString & "KISBaum", NodeText, ImageKey, New KISBaumTag(Tag.BaumAdresse, ImageKey, KISBaumElementOption.Brief, Brief)})
                Next

                _Baum.Invoke(New DelBaumNodeSetText(AddressOf BaumNodeSetText), {BriefeNode, (BriefeNode.Text.Replace("...", ""))})

                If AsyncStartAufruf = False Then
                    _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {BriefeNode})
                End If

            End If

        End If

        If AsyncStartAufruf = False Then _MainForm.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

#End Region

#Region "Aktionen auf den Baum (über Invoke)..."

    ''' <summary>
    ''' Runs on the UI thread through Invoke with DelTreeViewAddNode. It adds under GetStartNodeColl
    ''' with the same image for the normal and selected state, attaches the tag and returns the node
    ''' to the worker.
    ''' </summary>
    Private Function AddNodeToBaum(ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kisBaumTag As KISBaumTag) As TreeNode
        Dim NewNode As System.Windows.Forms.TreeNode = GetStartNodeColl().Add(key, text, imageKey, imageKey)
        NewNode.Tag = kisBaumTag
        Return NewNode
    End Function

    ''' <summary>
    ''' Child-node counterpart used for every group and detail node. It runs on the UI thread and
    ''' returns the new node so the worker can add further levels beneath it.
    ''' </summary>
    Private Function AddNodeToBaumNode(ByVal ParentNode As TreeNode, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kisBaumTag As KISBaumTag) As TreeNode
        Dim NewNode As System.Windows.Forms.TreeNode = ParentNode.Nodes.Add(key, text, imageKey, imageKey)
        NewNode.Tag = kisBaumTag
        Return NewNode
    End Function

    Private Sub BaumNodeSetText(ByVal Node As TreeNode, ByVal Text As String)
        Node.Text = Text
    End Sub


    ''' <summary>
    ''' Selecting in code raises AfterSelect with an action other than ByKeyboard, so the handler
    ''' there does not open a detail form for it.
    ''' </summary>
    Private Sub BaumNodeSetSelected(ByVal Node As TreeNode)
        _Baum.SelectedNode = Node
    End Sub


    Private Sub ExpandNode(ByVal Node As TreeNode)
        Node.Expand()
    End Sub

    ''' <summary>
    ''' Called once at the end of GenerateBaum to repaint after all nodes were added.
    ''' </summary>
    Private Sub RefreshBaum()
        _Baum.Refresh()
    End Sub

#End Region

#Region "(Binding) Navigator der MainForm ansteuern..."

    ''' <summary>
    ''' Invoked onto the navigator from GenerateBaum to show texts such as "3 Sätze" or the progress
    ''' count.
    ''' </summary>
    Private Sub SetBNavLabeText(ByVal text As String)
        _MainForm.BindingNavigatorAdressenCountLabel.Text = text
    End Sub

    ''' <summary>
    ''' Shows the cancel button while a build runs and hides it when the build ends or stops.
    ''' </summary>
    Private Sub SetBNavButtonSucheAbbrechenVisible(ByVal Visible As Boolean)
        _MainForm.BindingNavigatorAdressenSucheAbbrechenButton.Visible = Visible
    End Sub

#End Region

#Region "Detail-Formular anzeigen..."

    ''' <summary>
    ''' Wraps the address in an Adresse-kind tag, so the address detail form is shown.
    ''' BaumAufbauenStarten calls it for the first address as soon as a build starts, before its
    ''' node exists.
    ''' </summary>
    Private Sub ShowDetailFormAdresse(ByVal BaumAdr As Adresse)
        If BaumAdr Is Nothing Then Exit Sub
        Me.ShowDetailForm(New KISBaumTag(BaumAdr, "AdressenBlau", KISBaumElementOption.Adresse))
    End Sub

    ''' <summary>
    ''' Shows the detail sub-form that matches the node kind. If the holder already contains a form
    ''' of the needed type, that form is reused; otherwise a new one is created with the main form
    ''' and this provider and installed. When the main form has no detail holder, nothing happens
    ''' and _SelAdresse keeps its old value.
    ''' </summary>
    Private Sub ShowDetailForm(ByVal BaumTag As KISBaumTag)
        If BaumTag Is Nothing Then Exit Sub
        If Me._MainForm.DetailFormHolder Is Nothing Then Exit Sub

        _SelAdresse = BaumTag.BaumAdresse

        Select Case BaumTag.ElementTyp
            Case KISBaumElementOption.Adresse
                Dim detailAdresse As KISDetailInfo
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailInfo Then
                    detailAdresse = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailInfo)
                Else
                    detailAdresse = New KISDetailInfo(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = detailAdresse
                End If
                detailAdresse.ShowAdresse(BaumTag.BaumAdresse)
            ' Group and status nodes share one form: a status node passes its status kind, so only
            ' projects of that status are shown, while the group node shows all of them.
            Case KISBaumElementOption.Projektaufträge, KISBaumElementOption.Projektart
                Dim detailProjekte As KISDetailProjekte
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailProjekte Then
                    detailProjekte = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailProjekte)
                Else
                    detailProjekte = New KISDetailProjekte(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = detailProjekte
                End If
                If BaumTag.ElementTyp = KISBaumElementOption.Projektart Then
                    Dim ProjArt As KISProjektauftrag.ProjektArt = DirectCast(BaumTag.KISBaumKey, KISProjektauftrag.ProjektArt)
                    detailProjekte.ShowProjekte(BaumTag.BaumAdresse, BaumTag.MitArtikelSucheFilter, ProjArt.Art)
                Else
                    detailProjekte.ShowProjekte(BaumTag.BaumAdresse, BaumTag.MitArtikelSucheFilter)
                End If
            Case KISBaumElementOption.Projektauftrag
                Dim ProjektDetails As KISDetailProjekt
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailProjekt Then
                    ProjektDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailProjekt)
                Else
                    ProjektDetails = New KISDetailProjekt(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = ProjektDetails
                End If
                ' The key is checked for the expected type before the cast. A node whose tag
                ' carries no project leaves the form installed but shows no new project.
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISProjektauftrag Then
                    ProjektDetails.ShowProjekt(DirectCast(BaumTag.KISBaumKey, KISProjektauftrag))
                End If
            ' As with projects, a kind node limits the list to its Regie kind, and the group node
            ' shows all operations.
            Case KISBaumElementOption.Regievorgänge, KISBaumElementOption.Regieart
                Dim RegieDetails As KISDetailVorgänge
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailVorgänge Then
                    RegieDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailVorgänge)
                Else
                    RegieDetails = New KISDetailVorgänge(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = RegieDetails
                End If
                If BaumTag.ElementTyp = KISBaumElementOption.Regieart Then
                    Dim RegieArt As KISRegieauftrag.RegieArt = DirectCast(BaumTag.KISBaumKey, KISRegieauftrag.RegieArt)
                    RegieDetails.ShowVorgänge(BaumTag.BaumAdresse, BaumTag.MitArtikelSucheFilter, RegieArt.Art)
                Else
                    RegieDetails.ShowVorgänge(BaumTag.BaumAdresse, BaumTag.MitArtikelSucheFilter)
                End If
            Case KISBaumElementOption.Regievorgang
                Dim RegieDetails As KISDetailVorgang
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailVorgang Then
                    RegieDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailVorgang)
                Else
                    RegieDetails = New KISDetailVorgang(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = RegieDetails
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISRegieauftrag Then
                    RegieDetails.ShowVorgang(DirectCast(BaumTag.KISBaumKey, KISRegieauftrag))
                End If
            Case KISBaumElementOption.Kassenbelege
                Dim KasseBelegeDetails As KISDetailKassenbelege
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailKassenbelege Then
                    KasseBelegeDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailKassenbelege)
                Else
                    KasseBelegeDetails = New KISDetailKassenbelege(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = KasseBelegeDetails
                End If
                KasseBelegeDetails.ShowKassenbelege(BaumTag.BaumAdresse, BaumTag.MitArtikelSucheFilter)
            Case KISBaumElementOption.Kassenbeleg
                Dim KasseBelegDetails As KISDetailKassenbeleg
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailKassenbeleg Then
                    KasseBelegDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailKassenbeleg)
                Else
                    KasseBelegDetails = New KISDetailKassenbeleg(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = KasseBelegDetails
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISKassenbeleg Then
                    KasseBelegDetails.ShowKassenbeleg(DirectCast(BaumTag.KISBaumKey, KISKassenbeleg))
                End If
            Case KISBaumElementOption.PreisspiegelVorgänge
                Dim PreisspiegelVorgangDetails As KISDetailPreisspiegelVorgänge
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailPreisspiegelVorgänge Then
                    PreisspiegelVorgangDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailPreisspiegelVorgänge)
                Else
                    PreisspiegelVorgangDetails = New KISDetailPreisspiegelVorgänge(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = PreisspiegelVorgangDetails
                End If
                PreisspiegelVorgangDetails.ShowPreisspiegelVorgänge(BaumTag.BaumAdresse, BaumTag.MitArtikelSucheFilter)
            Case KISBaumElementOption.PreisspiegelBieter
                Dim PreisspBieterDetails As KISDetailPreisspiegelBieter
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailPreisspiegelBieter Then
                    PreisspBieterDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailPreisspiegelBieter)
                Else
                    PreisspBieterDetails = New KISDetailPreisspiegelBieter(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = PreisspBieterDetails
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISPreisspiegelVorgang.KISBieter Then
                    PreisspBieterDetails.ShowBieter(DirectCast(BaumTag.KISBaumKey, KISPreisspiegelVorgang.KISBieter))
                End If
            Case KISBaumElementOption.Debitoren
                Dim DebitorenDetails As KISDetailDebitoren
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailDebitoren Then
                    DebitorenDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailDebitoren)
                Else
                    DebitorenDetails = New KISDetailDebitoren(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DebitorenDetails
                End If
                DebitorenDetails.ShowKreditoren(BaumTag.BaumAdresse)
            Case KISBaumElementOption.Debitor
                Dim DebitorDetails As KISDetailDebitor
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailDebitor Then
                    DebitorDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailDebitor)
                Else
                    DebitorDetails = New KISDetailDebitor(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DebitorDetails
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISDebitor Then
                    DebitorDetails.ShowDebitor(DirectCast(BaumTag.KISBaumKey, KISDebitor))
                End If
            Case KISBaumElementOption.Kreditoren
                Dim KreditorenDetails As KISDetailKreditoren
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailKreditoren Then
                    KreditorenDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailKreditoren)
                Else
                    KreditorenDetails = New KISDetailKreditoren(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = KreditorenDetails
                End If
                KreditorenDetails.ShowKreditoren(BaumTag.BaumAdresse)
            Case KISBaumElementOption.Kreditor
                Dim KreditorDetails As KISDetailKreditor
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailKreditor Then
                    KreditorDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailKreditor)
                Else
                    KreditorDetails = New KISDetailKreditor(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = KreditorDetails
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISKreditor Then
                    KreditorDetails.ShowKreditor(DirectCast(BaumTag.KISBaumKey, KISKreditor))
                End If
            ' The three order kinds share one form, and the element kind is mapped to the matching
            ' KISConnect order option. The customer order group node is not listed here.
            Case KISBaumElementOption.BestellungenLieferant, KISBaumElementOption.BestellungenProjekt, KISBaumElementOption.BestellungenRegie
                Dim BestellungenDetails As KISDetailBestellungen
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailBestellungen Then
                    BestellungenDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailBestellungen)
                Else
                    BestellungenDetails = New KISDetailBestellungen(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = BestellungenDetails
                End If
                Dim BestellArt As KISConnect.GetBestellungenOption
                Select Case BaumTag.ElementTyp
                    Case KISBaumElementOption.BestellungenLieferant
                        BestellArt = KISConnect.GetBestellungenOption.Lieferant
                    Case KISBaumElementOption.BestellungenProjekt
                        BestellArt = KISConnect.GetBestellungenOption.Projekt
                    Case KISBaumElementOption.BestellungenRegie
                        BestellArt = KISConnect.GetBestellungenOption.Regie
                End Select
                BestellungenDetails.ShowBestellungen(BaumTag.BaumAdresse, BaumTag.MitArtikelSucheFilter, BestellArt)
            Case KISBaumElementOption.Bestellung
                Dim BestellungDetails As KISDetailBestellung
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailBestellung Then
                    BestellungDetails = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailBestellung)
                Else
                    BestellungDetails = New KISDetailBestellung(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = BestellungDetails
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISBestellung Then
                    BestellungDetails.ShowBestellung(DirectCast(BaumTag.KISBaumKey, KISBestellung))
                End If
            Case KISBaumElementOption.Termine
                Dim DetailTermine As KISDetailTermine
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailTermine Then
                    DetailTermine = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailTermine)
                Else
                    DetailTermine = New KISDetailTermine(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailTermine
                End If
                DetailTermine.ShowTermine(BaumTag.BaumAdresse)
            Case KISBaumElementOption.Termin
                Dim DetailTermin As KISDetailTermin
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailTermin Then
                    DetailTermin = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailTermin)
                Else
                    DetailTermin = New KISDetailTermin(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailTermin
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISTermin Then
                    DetailTermin.ShowTermin(DirectCast(BaumTag.KISBaumKey, KISTermin))
                End If
            Case KISBaumElementOption.Briefe
                Dim DetailBriefe As KISDetailBriefe
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailBriefe Then
                    DetailBriefe = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailBriefe)
                Else
                    DetailBriefe = New KISDetailBriefe(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailBriefe
                End If
                DetailBriefe.ShowBriefe(BaumTag.BaumAdresse)
            Case KISBaumElementOption.Brief
                Dim DetailBrief As KISDetailBrief
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailBrief Then
                    DetailBrief = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailBrief)
                Else
                    DetailBrief = New KISDetailBrief(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailBrief
                End If
                If BaumTag.KISBaumKey IsNot Nothing AndAlso TypeOf BaumTag.KISBaumKey Is KISBrief Then
                    DetailBrief.ShowBrief(DirectCast(BaumTag.KISBaumKey, KISBrief))
                End If
            ' Only PreisspiegelVorgang and BestellungenKunde nodes reach this branch; they show
            ' the address information of their tag.
            Case Else
                Dim DetailInfo As KISDetailInfo
                If Me._MainForm.DetailFormHolder.SubForm IsNot Nothing AndAlso TypeOf Me._MainForm.DetailFormHolder.SubForm Is KISDetailInfo Then
                    DetailInfo = DirectCast(Me._MainForm.DetailFormHolder.SubForm, KISDetailInfo)
                Else
                    DetailInfo = New KISDetailInfo(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailInfo
                End If
                DetailInfo.ShowAdresse(BaumTag.BaumAdresse)
        End Select

    End Sub


    ''' <summary>
    ''' Opens or brings forward the address display for an address. The window is held as Object and
    ''' used late-bound, so its members are resolved at run time.
    ''' </summary>
    Public Sub AdresseAnzeigen(nAdr As Adresse)

        If nAdr Is Nothing Then Exit Sub

        ' OrElse stops before Visible is read on Nothing. A hidden window counts as gone, and a
        ' new one is opened through AdrConnect.
        If _CurrentAnzeigeAdressForm Is Nothing OrElse _CurrentAnzeigeAdressForm.Visible = False Then

            _CurrentAnzeigeAdressForm = AdrConnect.AdresseAnzeigenNeuÖffnen(nAdr.Nummer, nAdr.Gruppe)

        Else

            _CurrentAnzeigeAdressForm.ShowAdresse(nAdr.Nummer, nAdr.Gruppe)
            _CurrentAnzeigeAdressForm.Activate()
            ' A minimized window is restored to the state stored in its EvrovanFormLastWindowState
            ' member, after the address was shown and the window activated.
            If _CurrentAnzeigeAdressForm.WindowState = FormWindowState.Minimized Then
                _CurrentAnzeigeAdressForm.WindowState = _CurrentAnzeigeAdressForm.EvrovanFormLastWindowState
            End If

        End If


    End Sub


#End Region

#Region "PopUp..."

    ''' <summary>
    ''' Builds the right-click menu: group nodes get a reload item for their kind, other nodes none.
    ''' CreatePopUpMenue then adds the settings item, and the wait cursor covers the menu's
    ''' construction.
    ''' </summary>
    Private Sub CreatePopUpMenueBaum(ByVal BaumTag As KISBaumTag)
        _MainForm.Cursor = Cursors.WaitCursor
        Dim pu As New PopUp(_Baum)

        If BaumTag IsNot Nothing Then
            Select Case BaumTag.ElementTyp
                Case KISBaumElementOption.Projektaufträge
                    pu.AddItem("Alle Projektaufträge einlesen", "Refresh", AddressOf popUp_AlleProjektaufträgeEinlesen_Click)
                Case KISBaumElementOption.Regievorgänge
                    pu.AddItem("Alle Regievorgänge einlesen", "Refresh", AddressOf popUp_AlleRegievorgängeEinlesen_Click)
                Case KISBaumElementOption.Kassenbelege
                    pu.AddItem("Alle Kassenbelege einlesen", "Refresh", AddressOf popUp_AlleKassenbelegeEinlesen_Click)
                Case KISBaumElementOption.PreisspiegelVorgänge
                    pu.AddItem("Alle Preisspiegel-Vorgänge einlesen", "Refresh", AddressOf popUp_AllePreisspiegelEinlesen_Click)
                Case KISBaumElementOption.Debitoren
                    pu.AddItem("Alle Debitoren einlesen", "Refresh", AddressOf popUp_AlleDebitorenEinlesen_Click)
                Case KISBaumElementOption.Kreditoren
                    pu.AddItem("Alle Kreditoren einlesen", "Refresh", AddressOf popUp_AlleKreditorenEinlesen_Click)
                Case KISBaumElementOption.BestellungenLieferant
                    pu.AddItem("Alle Bestellungen einlesen", "Refresh", AddressOf popUp_AlleBestellungenLieferantEinlesen_Click)
                Case KISBaumElementOption.BestellungenKunde
                    pu.AddItem("Alle Bestellungen einlesen", "Refresh", AddressOf popUp_AlleBestellungenKundeEinlesen_Click)
                Case KISBaumElementOption.Termine
                    pu.AddItem("Alle Termine einlesen", "Refresh", AddressOf popUp_AlleTermineEinlesen_Click)
                Case KISBaumElementOption.Briefe
                    pu.AddItem("Alle Briefe einlesen", "Refresh", AddressOf popUp_AlleBriefeEinlesen_Click)
            End Select
        End If

        CreatePopUpMenue(pu)
        _MainForm.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' A separator is added only when there are entries above it, so a menu with just the settings
    ''' item starts without one.
    ''' </summary>
    Public Sub CreatePopUpMenue(ByVal nPopUp As Basis.Forms.PopUp)
        If nPopUp.ContextMenuStrip.Items.Count > 0 Then
            nPopUp.AddItemSeperator()
        End If
        nPopUp.AddItem("Einstellungen", "Einstellungen", AddressOf popUp_Einstellungen_Click)
        nPopUp.Show()


    End Sub

    ''' <summary>
    ''' Each popup handler works on the selected node, which _Baum_MouseDown set to the
    ''' right-clicked node. The handlers run on the UI thread, so the Nachladen call changes the
    ''' cursor and expands the group.
    ''' </summary>
    Protected Sub popUp_AlleProjektaufträgeEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumProjektaufträgeNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleRegievorgängeEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumRegievorgängeNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleKassenbelegeEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumKassenbelegeNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AllePreisspiegelEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumPreisspiegelNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleDebitorenEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumDebitorenNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleKreditorenEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumKreditorenNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleBestellungenLieferantEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumBestellungenLieferantenNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleBestellungenKundeEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumBestellungenKundenNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleTermineEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumTermineNachladen(_Baum.SelectedNode)
    End Sub

    Protected Sub popUp_AlleBriefeEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BaumBriefeNachladen(_Baum.SelectedNode)
    End Sub

#End Region

#Region "Vorgabewerte..."

    ''' <summary>
    ''' Reads all settings used by the build. Init and OpenEinstellungen call it; a running build
    ''' keeps the values it started with only as far as it has already read them.
    ''' </summary>
    Public Sub LoadVorgabewerte()

        AdrGlobaleVorgaben.CheckAdressenFontSizes()

        ' The search-field option is stored in the registry as an integer, with 0 as the default.
        _SuchFelderOption = Registry.RegistryInt.GetSetting(RegistrySection.Adressen_Base, "Suche_FelderOption", 0)

        _AdressBaumIndividuellerText = Basis.Vorgaben.VorgabeBool.GetVorgabewert("Adr_AdressbaumIndividText", False)
        _AdressBaumFont = AdrGlobaleVorgaben.GetVorgabeAdressBaumFontDefaultValue

        ' Each font part falls back to the default address-tree font, so missing registry values
        ' reproduce that font; the new font is always built in points.
        Dim NewFontFamily As String = Registry.RegistryStr.GetSetting(RegistrySection.Adressen_Base, "AdrBaumSchriftName", _AdressBaumFont.Name)
        Dim NewFontSize As Single = Registry.RegistryDouble.GetSetting(RegistrySection.Adressen_Base, "AdrBaumSchriftSize", _AdressBaumFont.Size)
        Dim NewFontStyle As FontStyle = CType(Registry.RegistryInt.GetSetting(RegistrySection.Adressen_Base, "AdrBaumSchriftStyle", _AdressBaumFont.Style), FontStyle)
        _AdressBaumFont = New System.Drawing.Font(NewFontFamily, NewFontSize, NewFontStyle, GraphicsUnit.Point)

        ' The inexact-search flag is pushed to the main form only when it implements IKISMain.
        ' SucheStarten reads the same registry value again for each search.
        Dim MainFormIKISMain As IKISMain = TryCast(_MainForm, IKISMain)
        If MainFormIKISMain IsNot Nothing Then
            MainFormIKISMain.UngenaueSuche = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "BaumUngenaueSuche", True)
        End If

        _EKPreiseAnzeigen = Basis.ZugriffRecht.Berechtigt(Basis.ZugriffRecht.ZurgriffsRechtTyp.EKPreise_ansehen)
        ' Stored as an integer: 0, the default, means False and any other value means True.
        _ProjektAlleStatusAnzeigen = (Registry.RegistryInt.GetSetting(RegistrySection.Allgemein_Infos, "KIS_AlleStatus", 0) <> 0)

        ' Each group's eager-load flag defaults to True, so a missing key makes the build load
        ' that group's children at once.
        _BaumUnterelementeLadeOption.ProjektaufträgeLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Projektaufträge", True)
        _BaumUnterelementeLadeOption.RegievorgängeLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Regievorgänge", True)
        _BaumUnterelementeLadeOption.KassenbelegeLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Kassenbelege", True)
        _BaumUnterelementeLadeOption.PreisspiegelLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Preisspiegel", True)
        _BaumUnterelementeLadeOption.DebitorenLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Debitoren", True)
        _BaumUnterelementeLadeOption.KreditorenLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Kreditoren", True)
        _BaumUnterelementeLadeOption.BestellungenLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Bestellungen", True)
        _BaumUnterelementeLadeOption.TermineLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Termine", True)
        _BaumUnterelementeLadeOption.BriefeLaden = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "KISUnterelementeLaden_Briefe", True)

    End Sub

#End Region

#Region "Einstellungen (Vorgabewerte)"

    ''' <summary>
    ''' Opens the program options at the KIS node and re-reads the settings afterwards, so changes
    ''' affect the next build and the next popup.
    ''' </summary>
    Public Sub OpenEinstellungen()
        Basis.Vorgaben.ProgramOptionsAufruf.OpenProgramOptions(Basis.Vorgaben.VorgabeParentNode.KIS.ToString, "Vorgaben")
        Me.LoadVorgabewerte() 'danach nochmal neu einlesen!

    End Sub

#End Region

    Protected Sub popUp_Einstellungen_Click(ByVal sender As Object, ByVal e As EventArgs)
        OpenEinstellungen()
    End Sub

#Region "Sonstige Funktionen..."

    ''' <summary>
    ''' Only drops the references to form, tree and worker. Methods that use them afterwards would
    ''' dereference Nothing, so the provider is not meant to be used after this call.
    ''' </summary>
    Public Sub Dispose() Implements IKISBaumProvider.Dispose
        _MainForm = Nothing
        _Baum = Nothing
        _BackgroundWorkerBaum = Nothing
    End Sub

#End Region

#Region "Suche starten und Baum aufbauen..."

    ''' <summary>
    ''' Public delegates that let KISBaumAnzeigeSpeicher replay the last search or selection through
    ''' SucheStarten or ShowAdressen.
    ''' </summary>
    Public Delegate Sub DelSucheStarten(ByRef SuchBegriff As String)
    Public Delegate Sub DelShowAdressen(adrs As AdresseCollection, MitArtikelSucheFilter As Boolean)

    ''' <summary>
    ''' Private delegates for Control.Invoke: each matches one UI helper above, so the worker can
    ''' run that helper on the UI thread and, for the two Add delegates, receive the new node back.
    ''' </summary>
    Private Delegate Sub DelTreeViewExpandNode(ByVal Node As TreeNode)
    Private Delegate Sub DelBaumNodeSetText(ByVal Node As System.Windows.Forms.TreeNode, ByVal Text As String)
    Private Delegate Sub DelBaumNodeSetSelected(ByVal Node As System.Windows.Forms.TreeNode)
    Private Delegate Function DelTreeViewAddNodeToBaumNode(ByVal ParentNode As TreeNode, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kisBaumTag As KISBaumTag) As TreeNode
    Private Delegate Function DelTreeViewAddNode(ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kisBaumTag As KISBaumTag) As TreeNode
    Private Delegate Sub DelBindingNavigatorSetLabelText(ByVal text As String)
    Private Delegate Sub DelBindingNavigatorSetButtonSucheAbbrechenVisible(ByVal Visible As Boolean)
    Private Delegate Sub DelRefreshBaum()

    ''' <summary>
    ''' Searches customer addresses for the term. Several hits open a multiple-selection dialog and
    ''' build the tree from the chosen addresses; zero or one hit stores the term and builds
    ''' directly. SuchBegriff is ByRef: it is cleared when the user picked at least one address,
    ''' which the caller sees.
    ''' </summary>
    Public Sub SucheStarten(ByRef SuchBegriff As String)
        _MainForm.Cursor = Cursors.WaitCursor
        Dim UngenaueSuche As Boolean = Registry.RegistryBool.GetSetting(RegistrySection.KundenInfoSystem, "BaumUngenaueSuche", True)
        Dim TrefferAdressen As AdresseCollection = AdrConnect.DatenSucheNeuResultAdressObjects(SuchBegriff, AdrGruppe.Kunde, _SuchFelderOption, UngenaueSuche)

        ' With more than one hit, the search term is not stored; ShowAdressen stores the selection
        ' instead.
        If TrefferAdressen IsNot Nothing AndAlso TrefferAdressen.Count > 1 Then
            Dim AuswahlAdressen As AdresseCollection = Adresse.SuchenMehrfachAuswahl(AdrGruppe.Kunde, SuchBegriff, False)
            If AuswahlAdressen IsNot Nothing Then
                If AuswahlAdressen.Count > 0 Then SuchBegriff = ""
                ShowAdressen(AuswahlAdressen)
            End If
            _MainForm.Cursor = Cursors.Default
        Else
            ' A single hit may carry a message for the user, which is shown before the tree is
            ' built.
            If TrefferAdressen IsNot Nothing AndAlso TrefferAdressen.Count = 1 Then
                If TrefferAdressen.First IsNot Nothing Then TrefferAdressen.First.MeldungAusgeben()
            End If
            KISBaumAnzeigeSpeicher.SuchbegirffSpeichern(SuchBegriff)
            ' Only the first hit's number is recorded in the recent-address list, even when
            ' several addresses are shown.
            If TrefferAdressen IsNot Nothing AndAlso TrefferAdressen.Count > 0 Then
                Dim LetzteAufrufe As New PopUpLetzteAufrufe(RegistrySection.KundenInfoSystem, LAST_ADRESSE_KEY)
                LetzteAufrufe.AddElement(UtilString.NZ(TrefferAdressen.ElementAt(0).Nummer))
            End If
            BaumAufbauenStarten(TrefferAdressen, False)
            _MainForm.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Single-address entry point: the address is wrapped in a collection and goes through the same
    ''' re-read and build as a selection.
    ''' </summary>
    Public Sub ShowAdresse(ByVal nSuchAdr As Adresse) Implements IKISBaumProvider.ShowAdresse
        ShowAdressen(New AdresseCollection(nSuchAdr))
    End Sub

    Public Sub ShowAdressen(ByVal nSuchAdrs As AdresseCollection)
        ShowAdressen(nSuchAdrs, False)
    End Sub

    ''' <summary>
    ''' Re-reads every address by number and group before building. Addresses whose SuchName is
    ''' still Nothing after Nachlesen are left out, so the tree may show fewer entries than were
    ''' passed in.
    ''' </summary>
    Public Sub ShowAdressen(ByVal nSuchAdrs As AdresseCollection, ByVal MitArtikelSucheFilter As Boolean)
        _MainForm.Cursor = Cursors.WaitCursor
        Dim GeleseneAdressen As New AdresseCollection
        Dim NeueAdresse As Adresse
        For Each SuchAdr As Adresse In nSuchAdrs
            NeueAdresse = New Adresse(SuchAdr.Nummer, SuchAdr.Gruppe)
            NeueAdresse.Nachlesen()
            If NeueAdresse.SuchName IsNot Nothing Then GeleseneAdressen.Add(NeueAdresse)
        Next
        ' Stores the list as passed in, not the re-read list, together with the filter flag, so a
        ' replay repeats the same request.
        KISBaumAnzeigeSpeicher.AuswahlSpeichern(nSuchAdrs, MitArtikelSucheFilter)
        If GeleseneAdressen IsNot Nothing AndAlso GeleseneAdressen.Count > 0 Then
            Dim LetzteAufrufe As New PopUpLetzteAufrufe(RegistrySection.KundenInfoSystem, LAST_ADRESSE_KEY)
            LetzteAufrufe.AddElement(UtilString.NZ(GeleseneAdressen.ElementAt(0).Nummer))
        End If
        BaumAufbauenStarten(GeleseneAdressen, MitArtikelSucheFilter)
        _MainForm.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hands both entry points to the display store, which decides whether the last action was a
    ''' search or a selection and calls the matching one.
    ''' </summary>
    Public Sub LetzteSuchAuswahlAnzeigen()
        KISBaumAnzeigeSpeicher.LetzteSuchAuswahlAnzeigen(New DelSucheStarten(AddressOf SucheStarten), New DelShowAdressen(AddressOf ShowAdressen))
    End Sub

    ''' <summary>
    ''' Starts a new build on the worker. A running build is cancelled and awaited first, the target
    ''' collection is cleared, the font is applied when the tree root is the target, and the first
    ''' address's detail form is shown at once on the UI thread.
    ''' </summary>
    Private Sub BaumAufbauenStarten(ByVal adrList As AdresseCollection, ByVal MitArtikelSucheFilter As Boolean)

        _SelAdressen = adrList

        _BackgroundWorkerBaum.WorkerSupportsCancellation = True

        ' Waiting has to pump messages with DoEvents: the worker's Invoke calls block until the UI
        ' thread runs them, so a plain wait on IsBusy would never see the worker finish.
        If _BackgroundWorkerBaum.IsBusy Then
            _BackgroundWorkerBaum.CancelAsync()
            While _BackgroundWorkerBaum.IsBusy
                Application.DoEvents()
            End While
        End If

        ' Clearing happens only after the old worker has stopped, so no old node is added after
        ' the clear.
        GetStartNodeColl.Clear()

        If _GenerateBaumOpt = GenerateBaumOption.AddElementsToBaum Then
            _Baum.Font = _AdressBaumFont
        End If

        ' All later tree work happens inside GenerateBaum on the worker thread; this call returns
        ' immediately.
        _BackgroundWorkerBaum.RunWorkerAsync(New GenerateBaumParameter With {.BaumAdrList = adrList, .MitArtikelSucheFilter = MitArtikelSucheFilter})

        If adrList.Count > 0 Then
            'zur ersten Adresse das DetailForm anzeigen!
            ShowDetailFormAdresse(adrList.ElementAt(0))

        End If

    End Sub

    ''' <summary>
    ''' Worker-thread entry; the argument is always the GenerateBaumParameter built in
    ''' BaumAufbauenStarten.
    ''' </summary>
    Private Sub _BackgroundWorkerBaum_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _BackgroundWorkerBaum.DoWork
        GenerateBaum(DirectCast(e.Argument, GenerateBaumParameter))
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. For each address it adds the address node and then the groups in
    ''' a fixed order, checking for cancellation only between addresses. It updates the navigator as
    ''' it goes and, on normal completion, shows the final count, refreshes the tree and selects the
    ''' first address node.
    ''' </summary>
    Private Sub GenerateBaum(Params As GenerateBaumParameter)

        _FirstAdrNodeInBaum = Nothing
        ' The cancel flag is reset before the first address, so a click from an earlier build does
        ' not stop this one.
        _MainForm.SucheAbbrechenClicked = False
        _MainForm.BindingNavigatorAdressen.Invoke(New DelBindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), {True})

        ' Shows the total before any node exists, e.g. "3 Sätze" for three addresses.
        _MainForm.BindingNavigatorAdressen.Invoke(New DelBindingNavigatorSetLabelText(AddressOf SetBNavLabeText), {Params.BaumAdrList.Count & " Sätze"})

        Dim NavText As String

        Dim Index As Integer
        For Each Adr As Adresse In Params.BaumAdrList

            ' Set when BaumAufbauenStarten cancels for a new build. The method returns without the
            ' final label, refresh or selection, because the next build takes over.
            If _BackgroundWorkerBaum.CancellationPending Then
                _MainForm.BindingNavigatorAdressen.Invoke(New DelBindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), {False})
                Exit Sub
            End If

            ' The user's cancel click is turned into a worker cancellation as well, and the build
            ' stops with the nodes added so far.
            If _MainForm.SucheAbbrechenClicked = True Then
                _BackgroundWorkerBaum.CancelAsync()
                _MainForm.BindingNavigatorAdressen.Invoke(New DelBindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), {False})
                Exit Sub
            End If


            'für jede Adresse im Baum erzeugen:

            'für die Adresse eintragen
            Dim AdrNode As TreeNode = BaumAddAdresse(Adr, Params.MitArtikelSucheFilter)
            If _FirstAdrNodeInBaum Is Nothing Then _FirstAdrNodeInBaum = AdrNode


            'für jede Adresse -> Projektaufträge eintragen
            BaumAddProjektaufträge(Adr, Params.MitArtikelSucheFilter, AdrNode)
            ' Expands the first address node after each group, so the user sees the groups appear
            ' while later ones are still loading.
            BaumAufklappen()

            'für jede Adresse -> Regievorgänge eintragen
            BaumAddRegievorgänge(Adr, Params.MitArtikelSucheFilter, AdrNode)
            BaumAufklappen()

            'für jede Adresse -> Kassenbelege eintragen
            BaumAddKassenbelege(Adr, Params.MitArtikelSucheFilter, AdrNode)
            BaumAufklappen()

            'für jede Adresse -> Preisspiegelvorgänge eintragen
            BaumAddPreisspiegel(Adr, Params.MitArtikelSucheFilter, AdrNode)
            BaumAufklappen()

            ' With the article filter active, debtors, creditors, appointments and letters are
            ' skipped, since those group methods take no filter.
            If Params.MitArtikelSucheFilter = False Then
                'für jede Adresse -> Debitoren eintragen
                BaumAddDebitoren(Adr, AdrNode)
                BaumAufklappen()
            End If

            If Params.MitArtikelSucheFilter = False Then
                'für jede Adresse -> Kreditoren eintragen
                BaumAddKreditorenLieferanten(Adr, AdrNode)
                BaumAufklappen()
            End If

            'für jede Adresse -> Bestellungen eintragen
            BaumAddBestellungen(Adr, Params.MitArtikelSucheFilter, AdrNode)
            BaumAufklappen()

            If Params.MitArtikelSucheFilter = False Then
                'für jede Adresse -> Termine eintragen
                BaumAddTermine(Adr, AdrNode)
                BaumAufklappen()
            End If

            If Params.MitArtikelSucheFilter = False Then
                'für jede Adresse -> Briefe eintragen
                BaumAddBriefe(Adr, AdrNode)
                BaumAufklappen()
            End If

            _MainForm.BindingNavigatorAdressen.Invoke(New DelBindingNavigatorSetLabelText(AddressOf SetBNavLabeText), {Index & "/" & Params.BaumAdrList.Count & " Sätze"})

            Index += 1

        Next

        ' Index equals the number of addresses processed, because the loop ran to the end. One
        ' address gives "1 Satz", any other count gives e.g. "3 Sätze".
        If Index = 1 Then
            NavText = "1 Satz"
        Else
            NavText = Index & " Sätze"
        End If

        _MainForm.BindingNavigatorAdressen.Invoke(New DelBindingNavigatorSetLabelText(AddressOf SetBNavLabeText), {NavText})
        _MainForm.BindingNavigatorAdressen.Invoke(New DelBindingNavigatorSetButtonSucheAbbrechenVisible(AddressOf SetBNavButtonSucheAbbrechenVisible), {False})

        BaumAufklappen()
        _Baum.Invoke(New DelRefreshBaum(AddressOf RefreshBaum))

        ' Selecting the first address node runs on the UI thread. As a selection in code, it does
        ' not open a detail form through AfterSelect; the form was already shown when the build
        ' started.
        If _FirstAdrNodeInBaum IsNot Nothing Then
            _Baum.Invoke(New DelBaumNodeSetSelected(AddressOf BaumNodeSetSelected), {_FirstAdrNodeInBaum})
        End If


    End Sub

    ''' <summary>
    ''' Does nothing until the first address node exists. The expansion itself runs on the UI thread
    ''' through Invoke.
    ''' </summary>
    Private Sub BaumAufklappen()
        If _FirstAdrNodeInBaum IsNot Nothing Then
            _Baum.Invoke(New DelTreeViewExpandNode(AddressOf ExpandNode), {_FirstAdrNodeInBaum})
        End If
    End Sub


#End Region

#Region "TreeNode-Events..."

    ''' <summary>
    ''' Handles right-clicks only when the tree root is the build target. The node under the pointer
    ''' is selected first, so the popup and its handlers act on that node; a click on empty space
    ''' keeps the previous selection.
    ''' </summary>
    Private Sub _Baum_MouseDown(sender As Object, e As MouseEventArgs) Handles _Baum.MouseDown
        If _GenerateBaumOpt = GenerateBaumOption.AddElementsToMainNode Then Exit Sub
        'Keine NodeClickEvents...
        Dim ClickedNode As TreeNode = _Baum.GetNodeAt(New Point(e.X, e.Y))
        If ClickedNode IsNot Nothing Then
            _Baum.SelectedNode = ClickedNode
        End If

        Dim BaumTag As KISBaumTag = Nothing
        If _Baum.SelectedNode IsNot Nothing Then BaumTag = TryCast(_Baum.SelectedNode.Tag, KISBaumTag)

        If e.Button = MouseButtons.Right Then CreatePopUpMenueBaum(BaumTag)

    End Sub


    ''' <summary>
    ''' Only keyboard selections open the detail form here, because mouse clicks are handled in
    ''' NodeMouseClick and selections made in code must not open one. Focus goes back to the tree so
    ''' arrow-key navigation continues after the form is shown.
    ''' </summary>
    Private Sub _Baum_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles _Baum.AfterSelect
        If e.Node Is Nothing Then Exit Sub
        If e.Action = TreeViewAction.ByKeyboard Then

            If e.Node.Tag IsNot Nothing AndAlso TypeOf e.Node.Tag Is KISBaumTag Then
                ShowDetailForm(DirectCast(e.Node.Tag, KISBaumTag))
                If _Baum IsNot Nothing Then _Baum.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' A left click shows the detail form even when the node is already selected, which AfterSelect
    ''' alone would not do.
    ''' </summary>
    Private Sub _Baum_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles _Baum.NodeMouseClick
        If e.Node Is Nothing Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Node.Tag IsNot Nothing AndAlso TypeOf e.Node.Tag Is KISBaumTag Then
                ShowDetailForm(DirectCast(e.Node.Tag, KISBaumTag))
            End If
        End If
    End Sub

    ''' <summary>
    ''' A left double-click on a group node loads its children on the UI thread, with wait cursor
    ''' and expansion. Groups that are already filled are left unchanged by the empty-node check in
    ''' each Nachladen method.
    ''' </summary>
    Private Sub _Baum_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles _Baum.NodeMouseDoubleClick
        If e.Node Is Nothing Then Exit Sub

        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Node.Tag IsNot Nothing AndAlso TypeOf e.Node.Tag Is KISBaumTag Then
                Dim BaumTag As KISBaumTag = TryCast(e.Node.Tag, KISBaumTag)
                If BaumTag IsNot Nothing Then
                    Select Case BaumTag.ElementTyp
                        Case KISBaumElementOption.Projektaufträge
                            'Projekte nachladen
                            BaumProjektaufträgeNachladen(e.Node)
                        Case KISBaumElementOption.Regievorgänge
                            'Regievorgänge nachladen
                            BaumRegievorgängeNachladen(e.Node)
                        Case KISBaumElementOption.Kassenbelege
                            'Kassenbelege nachladen
                            BaumKassenbelegeNachladen(e.Node)
                        Case KISBaumElementOption.PreisspiegelVorgänge
                            'Preisspiegel nachladen
                            BaumPreisspiegelNachladen(e.Node)
                        Case KISBaumElementOption.Debitoren
                            'Debitoren nachladen
                            BaumDebitorenNachladen(e.Node)
                        Case KISBaumElementOption.Kreditoren
                            'Kreditoren nachladen
                            BaumKreditorenNachladen(e.Node)
                        Case KISBaumElementOption.BestellungenLieferant
                            'Bestellungen nachladen
                            BaumBestellungenLieferantenNachladen(e.Node)
                        Case KISBaumElementOption.BestellungenKunde
                            'Bestellungen nachladen
                            BaumBestellungenKundenNachladen(e.Node)
                        Case KISBaumElementOption.Termine
                            'Termine nachladen
                            BaumTermineNachladen(e.Node)
                        Case KISBaumElementOption.Briefe
                            'Briefe nachladen
                            BaumBriefeNachladen(e.Node)
                    End Select
                End If
            End If
        End If
    End Sub


#End Region

End Class
