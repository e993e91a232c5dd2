' Builds an in-memory tree of elements for the levels Kapitel, Baugruppe, Bauelement and Leistung
' and their Unterteilung levels, each carrying IDs, texts, labour-minute values and export flags
' that a COM client can read. The constructor copies a tree node's data and, from the node's
' runtime type name and the export variant chosen in GlobalVar, sets the node type, row type and
' quantity, and for a Leistung also the prices from the database. Add links a child to its parent;
' Child, Sibling and Parent walk the tree, and the GetRALDERELElement overloads search down from
' Export.objRoot by Nr. Option Compare Text makes string comparisons in this file
' case-insensitive, including the Select Case on the type name.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports System.Runtime.InteropServices

<ComClass()> Public Class RALDERELElement
#Region "Block für ABC, ISO, MEH, wird bei Quatero verändert"

    ''' <summary>
    ''' The numeric values 0 to 6 are fixed, and the constructor picks one from the tree node's type
    ''' name.
    ''' </summary>
    Public Enum enuType
        Kapitel = 0
        KapitelUnterteilung = 1
        Baugruppe = 2
        BaugruppeUnterteilung = 3
        Bauelement = 4
        BauelementUnterteilung = 5
        Leistung = 6
    End Enum
    ''' <summary>
    ''' Auto-property that stays Kapitel (0) when the parameterless constructor is used.
    ''' </summary>
    Property NodeType() As enuType
    ''' <summary>
    ''' VB Collection, so indexes start at 1 and children keep the order in which Add was called.
    ''' </summary>
    Private colChilds As New Collection
    ''' <summary>
    ''' Set only by Add on the parent; it stays Nothing for a root or an element never added, and
    ''' Sibling and SiblingsCount then throw.
    ''' </summary>
    Private objParent As RALDERELElement
#If TBYPASS <> 1 Then
    Property KapitelID() As Integer
        Get
            Return intKapitelID
        End Get
        Set(ByVal Value As Integer)
            intKapitelID = Value
        End Set
    End Property

    Property KapitelTeilID() As Integer
        Get
            Return intKapitelTeilID
        End Get
        Set(ByVal Value As Integer)
            intKapitelTeilID = Value
        End Set
    End Property

    Property BaugruppeID() As Integer
        Get
            Return intBaugruppeID
        End Get
        Set(ByVal Value As Integer)
            intBaugruppeID = Value
        End Set
    End Property

    Property BaugruppeTeilID() As Integer
        Get
            Return intBaugruppeTeilID
        End Get
        Set(ByVal Value As Integer)
            intBaugruppeTeilID = Value
        End Set
    End Property

    Property BauelementID() As Integer
        Get
            Return intBauelementID
        End Get
        Set(ByVal Value As Integer)
            intBauelementID = Value
        End Set
    End Property

    Property BauelementTeilID() As Integer
        Get
            Return intBauelementTeilID
        End Get
        Set(ByVal Value As Integer)
            intBauelementTeilID = Value
        End Set
    End Property

    Property LeistungID() As Integer
        Get
            Return intLeistungID
        End Get
        Set(ByVal Value As Integer)
            intLeistungID = Value
        End Set
    End Property

    ''' <summary>
    ''' Both constructors start this at True.
    ''' </summary>
    Property evrovanPosAusblenden() As Boolean
        Get
            Return blnAusblenden
        End Get
        Set(ByVal Value As Boolean)
            blnAusblenden = Value
        End Set
    End Property

    Property LohnminutenErgebnis() As Double
        Get
            Return dblLohnminutenErgebnis
        End Get
        Set(ByVal Value As Double)
            dblLohnminutenErgebnis = Value
        End Set
    End Property

    ''' <summary>
    ''' For a Grundwert Leistung this equals its own LohnminutenErgebnis; otherwise the constructor
    ''' copies the LohnminutenErgebnis of the node's GrundwertNode.
    ''' </summary>
    Property Grundlohnminuten() As Double
        Get
            Return dblGrundlohnminuten
        End Get
        Set(ByVal Value As Double)
            dblGrundlohnminuten = Value
        End Set
    End Property

    Property Bezeichnung() As String
        Get
            Return strBezeichnung
        End Get
        Set(ByVal Value As String)
            strBezeichnung = Value
        End Set
    End Property

    Property Nummer() As String
        Get
            Return strNummer
        End Get
        Set(ByVal Value As String)
            strNummer = Value
        End Set
    End Property

    Property IstGrundwert() As Boolean
        Get
            Return blnIstGrundwert
        End Get
        Set(ByVal Value As Boolean)
            blnIstGrundwert = Value
        End Set
    End Property

    Property LohnminutenAbsolut() As Boolean
        Get
            Return blnLohnminutenAbsolut
        End Get
        Set(ByVal Value As Boolean)
            blnLohnminutenAbsolut = Value
        End Set
    End Property

    Property FaktorGrundLohnminuten() As Double
        Get
            Return dblFaktorGrundLohnMinuten
        End Get
        Set(ByVal Value As Double)
            dblFaktorGrundLohnMinuten = Value
        End Set
    End Property

    Property evrovanUnterPosition() As Boolean
        Get
            Return blnAlsUnterpos
        End Get
        Set(ByVal Value As Boolean)
            blnAlsUnterpos = Value
        End Set
    End Property

    Property evrovanZeilentyp() As Integer
        Get
            Return intsykaZeilentyp
        End Get
        Set(ByVal Value As Integer)
            intsykaZeilentyp = Value
        End Set
    End Property

    Property evrovanKennung() As Integer
        Get
            Return intsykaKennung
        End Get
        Set(ByVal Value As Integer)
            intsykaKennung = Value
        End Set
    End Property

    Property evrovanBezeichnungUnterteilung() As String
        Get
            Return strBezeichnungUnterteilung
        End Get
        Set(ByVal Value As String)
            strBezeichnungUnterteilung = Value
        End Set
    End Property

    ''' <summary>
    ''' Stays 0 unless one of the two qualification queries in the constructor finds matching rows.
    ''' </summary>
    Property PreisProLohnMinute() As Double
        Get
            Return dblPreisProLohnminute
        End Get
        Set(ByVal Value As Double)
            dblPreisProLohnminute = Value
        End Set
    End Property

    Property MultiPreisProLohnminute() As Double
        Get
            Return dblMultiPreisProLohnminute
        End Get
        Set(ByVal Value As Double)
            dblMultiPreisProLohnminute = Value
        End Set
    End Property

#End If

#Region "Funktionen"
    ''' <summary>
    ''' Works in three steps: price defaults, copying IDs and texts from the node, then
    ''' type-specific settings from the chosen export variant. GlobalVar has to be set for every
    ''' matched type except KapitelUnterteilung and BauelementUnterteilung, which do not read it.
    ''' </summary>
    Public Sub New(ByVal RALDERELTreeNode As clsRALDERELTreeNode)

        'Für evrovanPosAusblenden wird die Vorbelegung auf True gesetzt, um in MEH Positionen ausblenden zu können,
        'Wenn eine Leistung als Grundwert angehakt ist, dann MultiPreisProLohnminute = 1
        blnAusblenden = True
        ' Same defaults as the parameterless constructor, so a Leistung without qualification rows
        ' keeps price 0 and multiplier 1.
        dblPreisProLohnminute = 0
        dblMultiPreisProLohnminute = 1

        KapitelID = RALDERELTreeNode.KapitelID
        KapitelTeilID = RALDERELTreeNode.KapitelTeilID
        BaugruppeID = RALDERELTreeNode.BaugruppeID
        BaugruppeTeilID = RALDERELTreeNode.BaugruppeTeilID
        BauelementID = RALDERELTreeNode.BauelementID
        BauelementTeilID = RALDERELTreeNode.BauelementTeilID
        LeistungID = RALDERELTreeNode.LeistungID

        ' Quantity starts at 1; Kapitel, Baugruppe and BaugruppeUnterteilung drop it to 0 when
        ' their export type is AlsBeschreibungsposition.
        evrovanMenge = 1

        Bezeichnung = RALDERELTreeNode.Bezeichnung
        Nummer = RALDERELTreeNode.GetNummer

        ' Mid from position 16 cuts off the first 15 characters of the runtime type name, e.g.
        ' "clsRALDERELTreeNodeLeistung" becomes "Leistung". Renaming a node class breaks this match,
        ' and an unmatched name leaves NodeType at its default Kapitel.
        Select Case Mid(TypeName(RALDERELTreeNode), 16, 30)
            Case "Kapitel"
                NodeType = enuType.Kapitel
                ' The row type comes from the Kapitel export type of the chosen variant, mapped by
                ' Export.GetQuateroZeilentyp.
                evrovanZeilentyp = Export.GetQuateroZeilentyp(GlobalVar.ExportVarianten.GewählteExportVariante.KapitelExportArt)
                If GlobalVar.ExportVarianten.GewählteExportVariante.KapitelExportArt = Export.TypExportMöglichkeiten.AlsBeschreibungsposition Then
                    evrovanMenge = 0
                End If

            ' No settings follow, so this node keeps row type 0 and quantity 1.
            Case "KapitelUnterteilung"
                NodeType = enuType.KapitelUnterteilung

            Case "Baugruppe"
                NodeType = enuType.Baugruppe
                evrovanZeilentyp = Export.GetQuateroZeilentyp(GlobalVar.ExportVarianten.GewählteExportVariante.BaugruppeExportArt)
                If GlobalVar.ExportVarianten.GewählteExportVariante.BaugruppeExportArt = Export.TypExportMöglichkeiten.AlsBeschreibungsposition Then
                    evrovanMenge = 0
                End If

            ' Uses the Baugruppe export type for its quantity, but its row type is never set and
            ' stays 0.
            Case "BaugruppeUnterteilung"
                NodeType = enuType.BaugruppeUnterteilung
                If GlobalVar.ExportVarianten.GewählteExportVariante.BaugruppeExportArt = Export.TypExportMöglichkeiten.AlsBeschreibungsposition Then
                    evrovanMenge = 0
                End If

            Case "Bauelement"
                NodeType = enuType.Bauelement
                evrovanZeilentyp = 0
                ' Kennung 4 is set only for the package variant; in every other variant it stays
                ' 0.
                If GlobalVar.ExportVarianten.GewählteExportVariante.BauelementLeistungExportArt = Export.TypExportMöglichkeiten.BauelementAlsPaketanfang_LeistungAlsPaketpos Then
                    evrovanKennung = 4
                End If

            Case "BauelementUnterteilung"
                NodeType = enuType.BauelementUnterteilung

            Case "Leistung"
                NodeType = enuType.Leistung
                evrovanZeilentyp = 0
                ' Only this variant marks the Leistung as a subposition; otherwise
                ' evrovanUnterPosition stays False.
                If GlobalVar.ExportVarianten.GewählteExportVariante.BauelementLeistungExportArt = Export.TypExportMöglichkeiten.BauelementAlsPosition_LeistungAlsUnterpos Then
                    evrovanUnterPosition = True
                End If

                Dim NodeLeistung As clsRALDERELTreeNodeLeistung = CType(RALDERELTreeNode, clsRALDERELTreeNodeLeistung)
                LohnminutenErgebnis = NodeLeistung.LohnminutenErgebnis
                ' Set to 1 before the lookups, so the multiplier is 1 unless a query below finds
                ' rows.
                MultiPreisProLohnminute = 1

                ' Example: a non-Grundwert Leistung with result 8 whose GrundwertNode has result
                ' 20 gets LohnminutenErgebnis 8 and Grundlohnminuten 20.
                If NodeLeistung.IstGrundwert Then
                    Grundlohnminuten = NodeLeistung.LohnminutenErgebnis
                Else
                    Grundlohnminuten = NodeLeistung.GrundwertNode.LohnminutenErgebnis
                End If
                Ausführung = NodeLeistung.Ausführung
                Zyklus = NodeLeistung.Zyklus
                Lohnminuten = NodeLeistung.LohnMinuten
                IstGrundwert = NodeLeistung.IstGrundwert
                FaktorGrundLohnminuten = NodeLeistung.LohnMinutenFaktor
                LohnminutenAbsolut = NodeLeistung.LohnMinutenAbsolut

                Dim rstLeistungQu As DataSet
                ' First lookup at Leistung level: COUNT gives Anz and the two AVGs average all
                ' matching rows. BauelementTeilID here is this element's property, copied above
                ' from the same node, so it equals NodeLeistung.BauelementTeilID.
                rstLeistungQu = quatero.Basis.Datenbank.SqlConnect.OpenDataset _
                        ("SELECT COUNT(BauelementTeilID) AS Anz, " & _
                        "AVG(PreisProLohnMinute) AS Preis," & _
                        "AVG(PreisProLohnMinuteMulti) as Multi " & _
                        "FROM RALDEREL_tabLeistungLohnminutenQualifikation " & _
                        "WHERE KapitelTeilID=" & NodeLeistung.KapitelTeilID & _
                        " AND BaugruppeTeilID=" & NodeLeistung.BaugruppeTeilID & _
                        " AND BauelementTeilID=" & BauelementTeilID & _
                        " AND LeistungID=" & NodeLeistung.LeistungID)

                ' An aggregate query without GROUP BY returns one row, so no match shows up as Anz
                ' = 0; only then is the Bauelement-level table asked, averaged over all rows with
                ' that BauelementTeilID.
                If rstLeistungQu.Tables(0).Rows.Count = 0 OrElse rstLeistungQu.Tables(0).Rows(0).Item("Anz") = 0 Then
                    rstLeistungQu.Clear()
                    rstLeistungQu = quatero.Basis.Datenbank.SqlConnect.OpenDataset _
                            ("SELECT COUNT(BauelementTeilID) AS Anz, " & _
                            "AVG(PreisProLohnMinute) AS Preis," & _
                            "AVG(PreisProLohnMinuteMulti) as Multi " & _
                            "FROM RALDEREL_tabBauelementQualifikation " & _
                            "WHERE BauelementTeilID=" & BauelementTeilID)
                End If

                ' Values are taken only when some row matched, so a NULL average never reaches the
                ' Double properties. Example: two matching rows with prices 1.20 and 1.60 give
                ' PreisProLohnMinute 1.40.
                If rstLeistungQu.Tables(0).Rows.Count > 0 AndAlso rstLeistungQu.Tables(0).Rows(0).Item("Anz") > 0 Then
                    PreisProLohnMinute = rstLeistungQu.Tables(0).Rows(0).Item("Preis")
                    MultiPreisProLohnminute = rstLeistungQu.Tables(0).Rows(0).Item("Multi")
                End If
                rstLeistungQu = Nothing
                NodeLeistung = Nothing

        End Select

    End Sub

    ''' <summary>
    ''' Unlike the other constructor, no quantity is set, so evrovanMenge starts at 0, every ID is 0
    ''' and NodeType is Kapitel.
    ''' </summary>
    Public Sub New()
        'Für evrovanPosAusblenden wird die Vorbelegung auf True gesetzt, um in MEH Positionen ausblenden zu können,
        'Wenn eine Leistung als Grundwert angehakt ist, dann MultiPreisProLohnminute = 1
        blnAusblenden = True
        dblPreisProLohnminute = 0
        dblMultiPreisProLohnminute = 1
    End Sub

#If TBYPASS <> 1 Then
    ''' <summary>
    ''' Appends to this element's children and makes this element the parent; the element is not
    ''' removed from a previous parent's collection, and adding it twice lists it twice.
    ''' </summary>
    Public Sub Add(ByVal objE As RALDERELElement)
        colChilds.Add(objE)
        objE.objParent = Me
    End Sub

    ''' <summary>
    ''' Searches only the direct children of Export.objRoot, whichever instance it is called on, and
    ''' returns the first child whose Nr equals KapNr, or Nothing. ComVisible(False) hides the
    ''' overloads from COM clients.
    ''' </summary>
    <ComVisible(False)> Public Function GetRALDERELElement(ByVal KapNr As Integer) As RALDERELElement
        On Error Resume Next
        If Export.objRoot.ChildsCount = 0 Then
            GetRALDERELElement = Nothing
        Else
            For I = 1 To Export.objRoot.ChildsCount
                If Export.objRoot.Child(I).Nr = KapNr Then
                    GetRALDERELElement = Export.objRoot.Child(I)
                    Exit Function
                End If
            Next
            GetRALDERELElement = Nothing
        End If
    End Function

    ''' <summary>
    ''' Narrows one level per argument: GetRALDERELElement(3, 2) finds the root child with Nr 3,
    ''' then its first child with Nr 2, and returns Nothing if either step finds none.
    ''' </summary>
    <ComVisible(False)> Public Function GetRALDERELElement(ByVal KapNr As Integer, ByVal BgNr As Integer) As RALDERELElement
        On Error Resume Next
        Dim objK As RALDERELElement
        objK = GetRALDERELElement(KapNr)
        If IsNothing(objK) Then
            GetRALDERELElement = Nothing
        ElseIf objK.ChildsCount = 0 Then
            GetRALDERELElement = Nothing
        Else
            For I = 1 To objK.ChildsCount
                If objK.Child(I).Nr = BgNr Then
                    GetRALDERELElement = objK.Child(I)
                    Exit Function
                End If
            Next
            GetRALDERELElement = Nothing
        End If
    End Function

    ''' <summary>
    ''' Same pattern one level deeper, reusing the two-argument overload for the first two steps.
    ''' </summary>
    <ComVisible(False)> Public Function GetRALDERELElement(ByVal KapNr As Integer, ByVal BgNr As Integer, ByVal BeNr As Integer) As RALDERELElement
        On Error Resume Next
        Dim objK As RALDERELElement
        objK = GetRALDERELElement(KapNr, BgNr)
        If IsNothing(objK) Then
            GetRALDERELElement = Nothing
        ElseIf objK.ChildsCount = 0 Then
            GetRALDERELElement = Nothing
        Else
            For I = 1 To objK.ChildsCount
                If objK.Child(I).Nr = BeNr Then
                    GetRALDERELElement = objK.Child(I)
                    Exit Function
                End If
            Next
            GetRALDERELElement = Nothing
        End If
    End Function

    Public ReadOnly Property ChildsCount() As Integer
        Get
            Return colChilds.Count
        End Get
    End Property

    ''' <summary>
    ''' The index runs from 1 to ChildsCount; the Collection raises an error for any other value.
    ''' </summary>
    Public Function Child(ByVal index As Integer) As RALDERELElement
        Child = colChilds.Item(index)
    End Function

    ''' <summary>
    ''' The count includes this element, since it is one of its parent's children.
    ''' </summary>
    Public ReadOnly Property SiblingsCount() As Integer
        Get
            Return Parent.ChildsCount
        End Get
    End Property

    Public Function Sibling(ByVal index As Integer) As RALDERELElement
        Return Parent.Child(index)
    End Function

    Public Function Parent() As RALDERELElement
        Return objParent
    End Function

    ''' <summary>
    ''' Nr is read by GetRALDERELElement but never assigned in this class.
    ''' </summary>
    Property Nr() As Integer

    Property Ausführung() As String
        Get
            Return strAusführung
        End Get
        Set(ByVal Value As String)
            strAusführung = Value
        End Set
    End Property

    Property Zyklus() As String
        Get
            Return strZyklus
        End Get
        Set(ByVal Value As String)
            strZyklus = Value
        End Set
    End Property

    Property Lohnminuten() As Double
        Get
            Return dblLohnminuten
        End Get
        Set(ByVal Value As Double)
            dblLohnminuten = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by the constructor from the export variant: 1 or 0 for the node-based constructor, 0 for
    ''' the parameterless one.
    ''' </summary>
    Property evrovanMenge() As Double
        Get
            Return dblMenge
        End Get
        Set(ByVal Value As Double)
            dblMenge = Value
        End Set
    End Property

    ''' <summary>
    ''' Always 1. The quantity set by the export rules is held in evrovanMenge.
    ''' </summary>
    ReadOnly Property Menge() As Double
        Get
            Return 1
        End Get
    End Property
    ''' <summary>
    ''' Separate from NodeType: neither constructor sets this auto-property, so it stays Kapitel
    ''' unless a caller assigns it.
    ''' </summary>
    Property [Type]() As enuType

    ''' <summary>
    ''' Backing fields start at their type's default (0, False or Nothing) unless a constructor sets
    ''' them.
    ''' </summary>
    Private intKapitelID As Integer
    Private intKapitelTeilID As Integer
    Private intBaugruppeID As Integer
    Private intBaugruppeTeilID As Integer
    Private intBauelementID As Integer
    Private intBauelementTeilID As Integer
    Private intLeistungID As Integer

    Private blnAusblenden As Boolean
    Private dblLohnminutenErgebnis As Double
    Private dblGrundlohnminuten As Double
    Private strBezeichnung As String
    Private strNummer As String
    Private blnIstGrundwert As Boolean
    Private blnLohnminutenAbsolut As Boolean
    Private dblFaktorGrundLohnMinuten As Double
    Private blnAlsUnterpos As Boolean
    Private intsykaZeilentyp As Integer
    Private intsykaKennung As Integer
    Private strBezeichnungUnterteilung As String
    Private dblPreisProLohnminute As Double
    Private dblMultiPreisProLohnminute As Double
    Private strAusführung As String
    Private strZyklus As String
    Private dblLohnminuten As Double
    Private dblMenge As Double
#End If
#End Region
End Class
#End Region
