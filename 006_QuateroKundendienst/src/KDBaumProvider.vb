' Builds and drives a customer-service tree in a WinForms TreeView. For a list of customer
' addresses it finds each address's root row in the KD_Baum table and adds a node for it. It then
' recursively adds address, equipment, contract, checklist and other child nodes, reading rows on
' a BackgroundWorker and passing every node change to the UI thread through TreeView.Invoke and
' the delegate types declared below. Each node carries a KDBaumTag that ties it to its address,
' equipment item and KD_Baum row; clicks read that tag to fill the matching detail form, and the
' context menu and drag-and-drop use it to add, move, copy, paste and delete tree rows. After such
' a change the provider replays the last address selection, and _SearchBaumID and _LastEditAdresse
' steer which node is selected and which sub-addresses the rebuilt tree shows.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Kundendienst.Allgemein.KDConnect
Imports Quatero.Basis.IxmeTo
Imports System.Drawing
Imports Quatero.Basis.FormsCore
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Terminplaner.Allgemein

''' <summary>
''' Works either on the top level of a whole TreeView or below one existing node, as chosen in
''' SetProviderParameters. The tree-table helpers it calls as KDBaumProviderBasis.* (AddChild,
''' BaumElementVerschieben, IsChildID and others) are static, so they need no instance state.
''' </summary>
Public Class KDBaumProvider
    Inherits KDBaumProviderBasis
    Implements IKDBaumProvider

    ''' <summary>
    ''' Used as the node-text prefix, as a menu item text and as a Select Case label in
    ''' popUp_Hinzufügen_Click, which dispatches on the clicked item's text; all three uses must
    ''' stay identical or the menu item stops doing anything.
    ''' </summary>
    Private Const INDIVIDUELLE_CHECKLISTE_TEXT As String = "Individuelle Checkliste"

    ''' <summary>
    ''' Element kinds stored in each node's KDBaumTag. Their ToString names are also used as node
    ''' texts, node keys and menu item texts, and popUp_Hinzufügen_Click matches menu texts against
    ''' them, so renaming a member changes what the user sees and how menu clicks are routed.
    ''' </summary>
    Public Enum KDBaumElementOption
        Adresse
        Adressen
        Vorgänge
        Anlage
        Anlagen
        Messwerte
        Fälligkeiten
        Vertrag
        Positionen
        Hyperlinks
        Checkliste
        IndividuelleCheckliste
        Dokumente
        EinsätzeZeiten
        Vorgang
        FälligkeitenMeldung
    End Enum

    ''' <summary>
    ''' AddElementsToBaum puts root nodes straight into the TreeView, applies the tree font and
    ''' handles mouse-down; AddElementsToMainNode puts them under _MainNode, skips the mouse-down
    ''' handler and opens the batch view as a separate window.
    ''' </summary>
    Public Enum GenerateBaumOption
        AddElementsToBaum
        AddElementsToMainNode
    End Enum

    ''' <summary>
    ''' Pair returned by GetRootAdr: the address at the top of the tree unit and its KD_Baum row.
    ''' GenerateBaum adds a root node only when both parts are set.
    ''' </summary>
    Public Class ResultGetRootAdr

        Public Property KDBaumAdresseRoot As KDBaumAdresse
        Public Property KDBaumObjectRoot As KDBaum

        Public Sub New(ByVal nKDBaumAdresseRoot As KDBaumAdresse, ByVal nKDBaumObjectRoot As KDBaum)
            KDBaumAdresseRoot = nKDBaumAdresseRoot
            KDBaumObjectRoot = nKDBaumObjectRoot
        End Sub

    End Class

    ''' <summary>
    ''' Filled ByRef by GetRootAdrBaumElement during GetRootAdr with every address row on the path
    ''' from the searched address up to its root. BaumAddSubElements uses it to decide which
    ''' sub-address to show when a parent has more than five.
    ''' </summary>
    Private _ParentBaumElemAdrsOfSearchAdr As KDBaumCollection
    ''' <summary>
    ''' Registry value name under the Baum section for the recent-address list; every search and
    ''' every ShowAdressen call adds the number of the first address found.
    ''' </summary>
    Public Const LAST_ADRESSE_KEY As String = "letzterKundendienstKunde"
    ''' <summary>
    ''' Prefix for equipment icon keys. LoadAnlagenPictures registers each icon file as
    ''' prefix_filename and BaumAddAnlage looks up prefix_Icon, so an Icon value only finds its
    ''' picture when it equals the name that GetFileName returns for that file.
    ''' </summary>
    Private Const KDMAKRO_IMAGE_KEY As String = "KDMakroImage"
    ''' <summary>
    ''' Read from the integer preset KDBaumAnlageSortierung. Bezeichnung orders equipment rows by
    ''' name through a join in GetBaumElementeByTyp; any other value orders them by ObjektID.
    ''' </summary>
    Public Enum KdBaumAnlagenSortierOption
        Erstellreihnenfolge = 0
        Bezeichnung = 1
    End Enum

    ''' <summary>
    ''' Copy source shared by all provider instances: the KD_Baum ID of the copied element and the
    ''' text shown in the paste menu item.
    ''' </summary>
    Private Class KDBaumClipboard
        Public Property BaumID As Integer
        Public Property ElementText As String

        Public Sub New(ByVal nBaumID As Integer, nElementText As String)
            BaumID = nBaumID
            ElementText = nElementText
        End Sub

    End Class


    ''' <summary>
    ''' Each delegate matches one UI-touching method so that code running in the BackgroundWorker
    ''' can call it through Control.Invoke. CType(AddressOf ...) to a given delegate also picks the
    ''' overload whose signature matches, as in BaumAddFälligeMeldung, where the six-parameter
    ''' AddNodeToBaumNode with a fore color is chosen.
    ''' </summary>
    Private Delegate Sub DelTreeViewExpandAll()
    Private Delegate Sub DelTreeViewExpandNode(ByVal Node As TreeNode)
    Private Delegate Function DelTreeViewAddNode(ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kdBaumTag As KDBaumTag) As TreeNode
    Private Delegate Function DelTreeViewAddNodeToBaumNode(ByVal ParentNode As TreeNode, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kdBaumTag As KDBaumTag) As TreeNode
    Private Delegate Function DelTreeViewAddNodeToBaumNodeWithForeColor(ByVal ParentNode As TreeNode, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kdBaumTag As KDBaumTag,
                                                                        ForeColor As Color) As TreeNode
    Private Delegate Sub DelBindingNavigatorSetLabelText(ByVal text As String)
    Private Delegate Sub DelBindingNavigatorSetButtonSucheAbbrechenVisible(ByVal Visible As Boolean)
    Private Delegate Sub DelBaumNodeSetSelected(ByVal Node As TreeNode)
    Private Delegate Sub DelBaumNodeSetText(ByVal Node As TreeNode, ByVal Text As String)
    Private Delegate Sub DelBaumAddImage(ByVal ImageKey As String, ByVal Image As Icon)
    Private Delegate Sub DelShowDetailForm(ByVal BaumTag As KDBaumTag)
    ''' <summary>
    ''' These two have the signatures of SucheStarten and ShowAdressen, which
    ''' LetzteSuchAuswahlAnzeigen hands as callbacks to KDBaumAnzeigeSpeicher to replay a stored
    ''' search or address list.
    ''' </summary>
    Public Delegate Sub DelSucheStarten(ByRef SuchBegriff As String)
    Public Delegate Sub DelShowAdressen(ByVal adrs As AdresseCollection)

#Region "Properties"

    Private WithEvents _MainForm As IBaumMainForm ' Referenzierung zum Formular könnte auf Provider Schnittstelle geändert werden, sonst bekommt Provider immer alle Eigenschaften mit die er nicht benötigt
    Private WithEvents _Baum As TreeView ' Referenzierung zum Baum, geht für DragDrop schlecht auf ProviderSchnittstelle
    ''' <summary>
    ''' Runs GenerateBaum in DoWork. BaumAufbauenStarten turns on cancellation support before each
    ''' start so that a running build can be stopped by a new one.
    ''' </summary>
    Private WithEvents _BackgroundWorkerBaum As New System.ComponentModel.BackgroundWorker()
    ''' <summary>
    ''' Parent node for all generated nodes in AddElementsToMainNode mode; unused in
    ''' AddElementsToBaum mode.
    ''' </summary>
    Private _MainNode As TreeNode
    Private _GenerateBaumOpt As GenerateBaumOption = GenerateBaumOption.AddElementsToBaum
    ''' <summary>
    ''' Which address fields the text search covers, read from the registry in LoadVorgabewerte.
    ''' </summary>
    Private _SuchFelderOption As AdrSuchFelderOption

    ''' <summary>
    ''' Address of the last tag shown in the detail form, set by ShowDetailForm and exposed through
    ''' SelAdresse.
    ''' </summary>
    Private _SelAdresse As KDBaumAdresse
    ''' <summary>
    ''' Address list of the last build. The LetzteSuchAuswahl* methods and WeitereAdresseAnzeigen
    ''' rebuild their new lists from it.
    ''' </summary>
    Private _SelAdressen As New KDBaumAdresseCollection
    ''' <summary>
    ''' Node selected once a build finishes. GenerateBaum points it at each root and BaumAddSubElem
    ''' moves it to a sub-address whose number matches the searched one; the last assignment wins.
    ''' </summary>
    Private _SearchAdrNode As TreeNode
    ''' <summary>
    ''' First root node added in a build; BaumAufklappen fully expands only this one.
    ''' </summary>
    Private _FirstAdrNodeInBaum As TreeNode
    ''' <summary>
    ''' Node whose KD_Baum ID equals _SearchBaumID, found during the build. It is selected and its
    ''' detail form shown at the end.
    ''' </summary>
    Private _SearchBaumIDNode As TreeNode
    ''' <summary>
    ''' KD_Baum ID to select after the next build; values of 0 or less mean no element selection.
    ''' GenerateBaum resets it to 0 once the node has been found.
    ''' </summary>
    Private _SearchBaumID As Integer

    ''' <summary>
    ''' The presets from here down are loaded by LoadVorgabewerte and affect only trees built
    ''' afterwards.
    ''' </summary>
    Private _KDBaumFont As Font
    Private _KDBaumTextAktiv As Boolean
    Private _KDBaumFälligMeldungAktiv As Boolean
    ''' <summary>
    ''' Adressen column name spliced into the ORDER BY of GetBaumElementeByTyp. LoadVorgabewerte
    ''' keeps it to word characters with "Nummer" as fallback, and "UnterGruppeText" is handled as a
    ''' selected alias rather than a table column.
    ''' </summary>
    Private _KDBaumAdrSortierung As String
    Private _KDBaumAnlageSortierung As KdBaumAnlagenSortierOption
    ''' <summary>
    ''' Macro heads keyed by MakroID; BaumAddAnlage reads an equipment item's icon name from it.
    ''' </summary>
    Private _KDMakrosKopfCollection As KDMakroKopfCollection
    Private _IsParkhaus As Boolean
    Private _KDZeitenAbDatum As DateTime

#End Region


    ''' <summary>
    ''' GetRootAdr shows the create-data question only while this is True; otherwise addresses
    ''' without tree rows are left out of the tree.
    ''' </summary>
    Private _AnlegenFrage As Boolean = True ' Frage ob die KD-Daten angelegt werden sollen, wenn sie noch nicht vorhanden sind
    ''' <summary>
    ''' Declared As Object, so AdresseAnzeigen calls Visible, ShowAdresse, Activate and WindowState
    ''' late-bound; the compiler does not check these members.
    ''' </summary>
    Private _CurrentAnzeigeAdressForm As Object
    ''' <summary>
    ''' Address to focus in the next build, set by the LetzteSuchAuswahl* methods. GenerateBaum
    ''' derives _LastEditAdresse_ParentBaumElemAdrs from it and clears both fields when it finishes.
    ''' </summary>
    Private _LastEditAdresse As KDBaumAdresse
    Private _LastEditAdresse_ParentBaumElemAdrs As KDBaumCollection

    Public ReadOnly Property SelAdresse As KDBaumAdresse
        Get
            Return _SelAdresse
        End Get
    End Property

    Public ReadOnly Property IsParkhaus As Boolean
        Get
            Return _IsParkhaus
        End Get
    End Property

    Public ReadOnly Property KDZeitenAbDatum As DateTime
        Get
            Return _KDZeitenAbDatum
        End Get
    End Property

#Region "Shared CurrentKDBaumClipboard"


    ''' <summary>
    ''' Shared, so an element copied in one tree can be pasted in another provider's tree. It is
    ''' replaced on each copy and a paste does not clear it.
    ''' </summary>
    Private Shared CurrentKDBaumClipboard As KDBaumClipboard

#End Region
#Region "Properties"

    ''' <summary>
    ''' Controls whether editing menu items are enabled. LoadVorgabewerte and the BearbeitenStatus
    ''' setter force it to False when the user lacks the customer-service access right.
    ''' </summary>
    Private _BearbeitenStatus As Boolean = True
    Private _ZugriffsrechtKundendienstBearbeiten As Boolean = True

#End Region


    ''' <summary>
    ''' Finds the top of the tree unit that contains AdrToSearch. If the address has a tree row, the
    ''' chain of ParentIDs is climbed to the root; if not, the user may create a root row for it.
    ''' Returns Nothing when either argument is missing, the user declines, creation fails or the
    ''' climb hits the depth guard.
    ''' </summary>
    Private Function GetRootAdr(ByVal AdrToSearch As KDBaumAdresse) As ResultGetRootAdr
        Dim KDBaumAdresseRoot As KDBaumAdresse
        Dim BaumID As Integer

        ' The main form is needed below to position the question box.
        If AdrToSearch Is Nothing Then Return Nothing
        If _MainForm Is Nothing Then Return Nothing

        ' BaumID zur Adresse bestimmen
        ' Baumteileinheit über Baum-Object auf 1 oberste ParentID durchsteigen
        ' Wurzeladresse feststellen

        BaumID = GetBaumIDFromObjectID(KDObjectTyp.Adresse, AdrToSearch.Nummer)
        ' A positive BaumID means the address already has a KD_Baum row. The climb also refills
        ' _ParentBaumElemAdrsOfSearchAdr with the address rows on the path.
        If BaumID > 0 Then
            Dim BaumObj As KDBaum
            BaumObj = GetRootAdrBaumElement(BaumID, _ParentBaumElemAdrsOfSearchAdr)
            ' The root belongs to another address (for example, searched address 200 sits below
            ' root address 100), so the root address is loaded and returned with its row.
            If Not BaumObj Is Nothing AndAlso BaumObj.ObjektID <> AdrToSearch.Nummer Then
                KDBaumAdresseRoot = New KDBaumAdresse(BaumObj.ObjektID)
                KDBaumAdresseRoot.Nachlesen()
                Return New ResultGetRootAdr(KDBaumAdresseRoot, BaumObj)
            ElseIf Not BaumObj Is Nothing Then
                Return New ResultGetRootAdr(AdrToSearch, BaumObj)
            End If
        Else
            ' fragen ob soll kd eingerichtet werden
            If Not _AnlegenFrage Then Return Nothing
            Dim SMB As New EvrovanMsgBox("Es sind für Kunde " & AdrToSearch.Nummer & " noch keine Kundendienstdaten vorhanden." + vbNewLine + _
                                            "Sollen Daten angelegt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Anlegen", "Nicht anlegen", "Kundendienst Frage", "FormName", "Tag")
            With SMB
                .StartPosition = FormStartPosition.Manual
                ' Opens 100 pixels right of and below the main form's top-left corner so that the
                ' box appears over the form.
                .DesktopLocation = New Point(_MainForm.Location.X + 100, _MainForm.Location.Y + 100)
                .ShowDialog()
                If .Result = EvrovanMsgBoxResult.EvrovanYes Then
                    ' A new root row: ParentID 0 marks a top-level element and Typ Adresse points
                    ' ObjektID at the customer number.
                    Dim BaumRoot As New KDBaum()
                    BaumRoot.ParentID = 0
                    BaumRoot.Typ = KDObjectTyp.Adresse
                    BaumRoot.ObjektID = AdrToSearch.Nummer
                    BaumID = BaumRoot.Anlegen()
                    ' Anlegen returns the new BaumID. A value of 0 or less means creation failed
                    ' and the method falls through to Nothing.
                    If BaumID > 0 Then
                        Return New ResultGetRootAdr(AdrToSearch, BaumRoot)
                    End If
                Else
                    Return Nothing
                End If
            End With
        End If
        ' Reached when the climb returned Nothing (loop guard) or the new root row could not be
        ' created.
        Return Nothing

    End Function
    ''' <summary>
    ''' Adds the address as a top-level node of the start collection.
    ''' </summary>
    Private Function BaumAddAdresse(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum) As TreeNode
        Return BaumAddAdresse(BaumAdr, KDBaumObject, Nothing)
    End Function
    ''' <summary>
    ''' Adds an address node either at the top level (ParentNode Nothing) or below ParentNode. The
    ''' key is number, underscore, element name and "KDBaum", so address 4711 gets
    ''' "4711_AdresseKDBaum"; the same key repeats wherever the address appears.
    ''' </summary>
    Private Function BaumAddAdresse(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode) As TreeNode
        Dim BildName, Text As String
        ' IIf returns Object, so CStr is needed; the image name follows the isParkhaus preset.
        BildName = CStr(IIf(_IsParkhaus, "Parkhaus", "Haus"))
        Text = ""
        ' With the individual-text preset on, the globally configured address text is used;
        ' otherwise the address's own standard tree text.
        If _KDBaumTextAktiv Then
            Text = AdrGlobaleVorgaben.GetVorgabeAdressBaumText(BaumAdr)
        Else
            Text = BaumAdr.GetStandardBaumText()
        End If
        ' Both branches run the add on the tree's UI thread through Invoke, so this works from the
        ' BackgroundWorker as well as from click handlers.
        If ParentNode Is Nothing Then
            Return _Baum.Invoke(CType(AddressOf AddNodeToBaum, DelTreeViewAddNode), BaumAdr.Nummer & "_" & KDBaumElementOption.Adresse.ToString & "KDBaum", Text, BildName, New KDBaumTag(BaumAdr, BildName, KDBaumElementOption.Adresse, KDBaumObject))
        Else
            Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Adresse.ToString & "KDBaum", Text, BildName, New KDBaumTag(BaumAdr, BildName, KDBaumElementOption.Adresse, KDBaumObject))
        End If
    End Function
    ''' <summary>
    ''' Adds an equipment node labelled with the equipment name. Its tag keeps the KDAnlage so that
    ''' later children and detail forms know the equipment item.
    ''' </summary>
    Private Function BaumAddAnlage(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim BildName, Text As String
        BildName = "Heizung"
        Text = Anlage.Bezeichnung
        ' Equipment made from a macro shows that macro's icon; without a macro or an icon name the
        ' default "Heizung" image stays.
        If _KDMakrosKopfCollection IsNot Nothing AndAlso Anlage.MakroID > 0 Then
            Try
                Dim Icon As String
                Icon = _KDMakrosKopfCollection.Item(Anlage.MakroID).Icon
                If Not UtilString.IsStringLeer(Icon) Then
                    BildName = KDMAKRO_IMAGE_KEY & "_" & Icon
                End If
            Catch ex As System.Collections.Generic.KeyNotFoundException
                Debug.Print("KDBaumProvider.BaumAddAnlage: " & ex.Message)
            End Try
        End If
        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Anlage.ToString & "KDBaum", Text, BildName, New KDBaumTag(BaumAdr, BildName, KDBaumElementOption.Anlage, KDBaumObject, Anlage))
    End Function
    ''' <summary>
    ''' Adds the measurement node. The count is read by the element's BaumID: 4 readings give
    ''' "Messwerte (4)", none gives plain "Messwerte".
    ''' </summary>
    Private Function BaumAddMesswerte(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Result As TreeNode
        Dim Text As String
        Dim Anzahl As Integer
        Text = KDBaumElementOption.Messwerte.ToString
        Anzahl = KDMesswerteProvider.GetAnzahlMesswerte(KDBaumObject.BaumID)
        If Anzahl > 0 Then
            Text = Text & " (" & Anzahl & ")"
        End If
        Result = BaumAddObject(KDBaumElementOption.Messwerte, Text, "Leer", BaumAdr, KDBaumObject, ParentNode, Anlage)
        Return Result
    End Function
    ''' <summary>
    ''' Same pattern as Messwerte; due dates are counted by the element's BaumID.
    ''' </summary>
    Private Function BaumAddFälligkeiten(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Result As TreeNode
        Dim Text As String
        Dim Anzahl As Integer
        Text = KDBaumElementOption.Fälligkeiten.ToString
        Anzahl = KDFälligkeitProvider.GetAnzahlFälligkeiten(KDBaumObject.BaumID)
        If Anzahl > 0 Then
            Text = Text & " (" & Anzahl & ")"
        End If
        Result = BaumAddObject(KDBaumElementOption.Fälligkeiten, Text, "Kalender", BaumAdr, KDBaumObject, ParentNode, Anlage)
        Return Result
    End Function
    ''' <summary>
    ''' Positions are counted by the element's ObjektID, which refers to the position header created
    ''' when the element was added.
    ''' </summary>
    Private Function BaumAddPositionen(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Result As TreeNode
        Dim Text As String
        Dim AnzahlPos As Integer
        Text = KDBaumElementOption.Positionen.ToString
        AnzahlPos = KDPositionProvider.GetAnzahlPositionen(KDBaumObject.ObjektID)
        If AnzahlPos > 0 Then
            Text = Text & " (" & AnzahlPos & ")"
        End If
        Result = BaumAddObject(KDBaumElementOption.Positionen, Text, "Leer", BaumAdr, KDBaumObject, ParentNode, Anlage)
        Return Result
    End Function
    ''' <summary>
    ''' Hyperlinks are counted by BaumID, like measurements and due dates.
    ''' </summary>
    Private Function BaumAddHyperlinks(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Result As TreeNode
        Dim Text As String
        Dim AnzahlPos As Integer
        Text = KDBaumElementOption.Hyperlinks.ToString
        AnzahlPos = KDHyperlinkProvider.GetAnzahlHyperlinks(KDBaumObject.BaumID)
        If AnzahlPos > 0 Then
            Text = Text & " (" & AnzahlPos & ")"
        End If
        Result = BaumAddObject(KDBaumElementOption.Hyperlinks, Text, "Leer", BaumAdr, KDBaumObject, ParentNode, Anlage)
        Return Result
    End Function
    ''' <summary>
    ''' Stored as the Bilder type but labelled "Dokumente"; the count uses ObjektID, which is the
    ''' picture path ID created when the element was added.
    ''' </summary>
    Private Function BaumAddBilder(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Result As TreeNode
        Dim Text As String
        Dim Anzahl As Integer
        Text = KDBaumElementOption.Dokumente.ToString
        Anzahl = KDBilderProvider.GetAnzahlDokumente(KDBaumObject.ObjektID)
        If Anzahl > 0 Then
            Text = Text & " (" & Anzahl & ")"
        End If
        Result = BaumAddObject(KDBaumElementOption.Dokumente, Text, "Dokumente", BaumAdr, KDBaumObject, ParentNode, Anlage)
        Return Result
    End Function

    ''' <summary>
    ''' Uses the element name itself as node text.
    ''' </summary>
    Private Function BaumAddObject(ByVal ElementOption As KDBaumElementOption, ByVal Bild As String, ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum,
                             ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode

        Return BaumAddObject(ElementOption, ElementOption.ToString, Bild, BaumAdr, KDBaumObject, ParentNode, Anlage)
    End Function

    ''' <summary>
    ''' Common path for most child nodes: the key follows the number_ElementKDBaum pattern and the
    ''' tag carries address, KD_Baum row and equipment item.
    ''' </summary>
    Private Function BaumAddObject(ByVal ElementOption As KDBaumElementOption, ByVal Text As String, ByVal Bild As String, ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum,
                             ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode

        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & ElementOption.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, ElementOption, KDBaumObject, Anlage))
    End Function
    ''' <summary>
    ''' Due-date notice for an address, without an equipment item.
    ''' </summary>
    Private Function BaumAddFälligeMeldung(ByVal BaumAdr As KDBaumAdresse,
                                           ByVal ParentNode As TreeNode) As TreeNode
        Return BaumAddFälligeMeldung(BaumAdr, ParentNode, Nothing)
    End Function
    ''' <summary>
    ''' Adds a red notice node when the due-date notice preset is on and the check for the address
    ''' (or for the equipment item, when one is given) returns a result. Otherwise it returns
    ''' Nothing and no node appears.
    ''' </summary>
    Private Function BaumAddFälligeMeldung(ByVal BaumAdr As KDBaumAdresse,
                                           ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim R As TreeNode
        Dim Bild, Text As String
        If Not _KDBaumFälligMeldungAktiv Then Return Nothing
        Bild = "AusrufeZeichenRot"
        Dim ResultCheck As KDFälligkeitProvider.CheckFälligkeitenResult
        If Anlage Is Nothing Then
            ResultCheck = KDFälligkeitProvider.CheckFälligkeitAdresse(BaumAdr.Nummer)
        Else
            ResultCheck = KDFälligkeitProvider.CheckFälligkeitAnlage(Anlage.AnlageID)
        End If

        ' A Nothing result means nothing is due, so no notice node is added.
        If ResultCheck Is Nothing Then Return Nothing

        Text = ResultCheck.FälligkeitInfoText
        R = _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNodeWithForeColor), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.FälligkeitenMeldung.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.FälligkeitenMeldung, Nothing, Anlage), Color.Red)
        Return R
    End Function
    ''' <summary>
    ''' Process count node for an address, without an equipment item.
    ''' </summary>
    Private Function BaumAddVorgänge(ByVal BaumAdr As KDBaumAdresse,
                                     ByVal ParentNode As TreeNode) As TreeNode
        Return BaumAddVorgänge(BaumAdr, ParentNode, Nothing)
    End Function
    ''' <summary>
    ''' Adds a "Vorgänge (n)..." node only when at least one process exists; for example 3 gives
    ''' "Vorgänge (3)...". The trailing dots mark it as not yet loaded, and VorgängeNachladen fills
    ''' it on double-click and removes them.
    ''' </summary>
    Private Function BaumAddVorgänge(ByVal BaumAdr As KDBaumAdresse,
                                     ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Bild, Text As String
        Dim Anzahl As Integer

        Bild = "Leer"
        If Anlage Is Nothing Then
            Anzahl = GetAnzahlVorgängeByAdresse(BaumAdr)
        Else
            Anzahl = GetAnzahlVorgängeByAnlage(Anlage)
        End If

        ' No processes means no node; callers ignore the Nothing result.
        If Anzahl <= 0 Then Return Nothing
        Text = "Vorgänge (" & Anzahl & ")..."

        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Vorgänge.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.Vorgänge, Nothing, Anlage))
    End Function
    ''' <summary>
    ''' Adds one process as a leaf node with text "Nummer vom Datum", plus two spaces and the
    ''' description when there is one. The KDBaumVorgang travels in the tag's key slot for
    ''' ShowDetailForm.
    ''' </summary>
    Private Function BaumAddVorgang(ByVal BaumAdr As KDBaumAdresse,
                                     ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage, ByVal Vorgang As KDBaumVorgang) As TreeNode
        Dim Bild, Text As String

        Bild = "Leer"
        Text = Vorgang.Nummer & " vom " & Vorgang.Datum.ToShortDateString
        If Not UtilString.IsStringLeer(Vorgang.Bezeichnung) Then Text += "  " & Vorgang.Bezeichnung

        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Vorgang.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.Vorgang, Nothing, Anlage, Vorgang))
    End Function
    ''' <summary>
    ''' Adds the deployments/times node under an equipment node. For equipment with a positive
    ''' MakroID it appears only when the count is above 0, as "Einsätze / Zeiten (n)"; otherwise the
    ''' node is added with empty text.
    ''' </summary>
    Private Function BaumAddEinsätzeZeiten(ByVal BaumAdr As KDBaumAdresse, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Bild, Text As String
        Bild = "Leer"
        Text = ""

        If Not Anlage Is Nothing AndAlso Anlage.MakroID > 0 Then
            Dim AnzahlEinsätzeZeiten As Integer = Anlage.GetAnzahlEinsätzeZeiten

            If AnzahlEinsätzeZeiten > 0 Then
                Text = "Einsätze / Zeiten" & " (" & AnzahlEinsätzeZeiten & ")"
            Else
                Return Nothing
            End If
        End If

        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.EinsätzeZeiten.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.EinsätzeZeiten, Nothing, Anlage))
    End Function
    ''' <summary>
    ''' Group node for more than two sub-addresses, labelled with their count. Its tag has no
    ''' KD_Baum row, which is why dragging onto it is refused and its context menu offers only
    ''' reloading.
    ''' </summary>
    Private Function BaumAddAdressen(ByVal BaumAdr As KDBaumAdresse, ByVal ParentNode As TreeNode, ByVal Anzahl As Integer) As TreeNode
        Dim Bild, Text As String
        Bild = "Leer"
        Text = KDBaumElementOption.Adressen.ToString & " (" & Anzahl & ")"
        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Adressen.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.Adressen, Nothing))
    End Function
    ''' <summary>
    ''' Group node for more than two equipment items; like the address group it has no KD_Baum row
    ''' in its tag.
    ''' </summary>
    Private Function BaumAddAnlagen(ByVal BaumAdr As KDBaumAdresse, ByVal ParentNode As TreeNode, ByVal Anzahl As Integer) As TreeNode
        Dim Bild, Text As String
        Bild = "Leer"
        Text = KDBaumElementOption.Anlagen.ToString & " (" & Anzahl & ")"
        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Anlagen.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.Anlagen, Nothing))
    End Function

    ''' <summary>
    ''' Labels the node "Vertrag" followed by the contract name when there is one; an empty name
    ''' leaves plain "Vertrag".
    ''' </summary>
    Private Function BaumAddVertrag(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Bild, Text As String
        Bild = "Paragraphen"
        Text = KDVertragProvider.GetBezeichnungToVertragID(KDBaumObject.ObjektID)
        If Text.Length > 0 Then Text = " " & Text
        Text = KDBaumElementOption.Vertrag.ToString & Text
        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Vertrag.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.Vertrag, KDBaumObject, Anlage))
    End Function
    ''' <summary>
    ''' Same labelling as the contract node, using the checklist name found by the element's
    ''' ObjektID.
    ''' </summary>
    Private Function BaumAddCheckListe(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Bild, Text As String
        Bild = "Klemmbrett"
        Text = KDChecklisteKopf.GetBezeichnungToID(KDBaumObject.ObjektID)
        If Text.Length > 0 Then Text = " " & Text
        Text = KDBaumElementOption.Checkliste.ToString & Text
        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.Checkliste.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.Checkliste, KDBaumObject, Anlage))
    End Function

    ''' <summary>
    ''' Uses the shared constant as prefix, so the label matches the menu item that creates this
    ''' element.
    ''' </summary>
    Private Function BaumAddIndividCheckListe(ByVal BaumAdr As KDBaumAdresse, ByVal KDBaumObject As KDBaum, ByVal ParentNode As TreeNode, ByVal Anlage As KDAnlage) As TreeNode
        Dim Bild, Text As String
        Bild = "Klemmbrett"
        Text = KDIndiChecklisteKopf.GetBezeichnungToID(KDBaumObject.ObjektID)
        If Text.Length > 0 Then Text = " " & Text
        Text = INDIVIDUELLE_CHECKLISTE_TEXT & Text
        Return _Baum.Invoke(CType(AddressOf AddNodeToBaumNode, DelTreeViewAddNodeToBaumNode), ParentNode, BaumAdr.Nummer & "_" & KDBaumElementOption.IndividuelleCheckliste.ToString & "KDBaum", Text, Bild, New KDBaumTag(BaumAdr, Bild, KDBaumElementOption.IndividuelleCheckliste, KDBaumObject, Anlage))
    End Function

    ''' <summary>
    ''' Counts KleinteilKopf rows with the address's group and customer number; BaumAddVorgänge uses
    ''' the result to decide whether a process node appears.
    ''' </summary>
    Private Function GetAnzahlVorgängeByAdresse(ByVal BaumAdr As KDBaumAdresse) As Integer
        Dim ObjectFilter, AllgFilter As String
        ObjectFilter = "Gruppe" & "=" & BaumAdr.Gruppe & " AND Kundennummer" & "=" & BaumAdr.Nummer
        AllgFilter = ObjectFilter
        Return Allgemein.KDConnect.SqlConnector.DCount("Nummer", "KleinteilKopf", AllgFilter)
    End Function
    ''' <summary>
    ''' Counts process rows linked to the equipment item through AusstattungsNummer.
    ''' </summary>
    Private Function GetAnzahlVorgängeByAnlage(ByVal Anlage As KDAnlage) As Integer
        Dim ObjectFilter, AllgFilter As String
        ObjectFilter = "AusstattungsNummer" & "=" & Anlage.AnlageID
        AllgFilter = ObjectFilter
        Return Allgemein.KDConnect.SqlConnector.DCount("Nummer", "KleinteilKopf", AllgFilter)
    End Function

    ''' <summary>
    ''' Adds all children of a KD_Baum row. It first counts the children per type in the order given
    ''' by KD_Typen.Sortierung, then hands each type to BaumAddSubElements. For more than two
    ''' addresses or equipment items it first inserts a group node to hold them.
    ''' </summary>
    Private Sub BaumAddElements(ByVal BaumAdr As KDBaumAdresse, ByVal SearchBaumAdr As KDBaumAdresse, ByVal ParentAnlage As KDAnlage, ByVal ParentNode As TreeNode,
                                ByVal ParentBaumElement As KDBaum)
        Dim Cmd As SqlClient.SqlCommand
        Dim Tab As DataTable

        ' Without a tree row there are no children to read.
        If ParentBaumElement Is Nothing Then Return
        Cmd = Allgemein.KDConnect.SqlConnector.CreateSqlCommand()
        '  erst einmal return Tabelle mit den Typ und ihre Anzahl
        Cmd.CommandText = " SELECT KD_Baum.Typ, Count(KD_Baum.Typ) AS Anzahl " & _
                          " FROM KD_Baum INNER JOIN KD_Typen ON KD_Baum.Typ = KD_Typen.Typ " & _
                          " WHERE KD_Baum.ParentID=@ParentID " & _
                          " GROUP BY KD_Baum.Typ, KD_Typen.Sortierung  ORDER BY KD_Typen.Sortierung "

        Cmd.Parameters.AddWithValue("@ParentID", ParentBaumElement.BaumID)

        Tab = Allgemein.KDConnect.SqlConnector.GetData(Cmd)

        ' An empty result means a leaf element, which also ends the recursion started in
        ' BaumAddSubElem.
        If Not Tab Is Nothing AndAlso Tab.Rows.Count > 0 Then
            For Each Row As DataRow In Tab.Rows
                Dim Typ As KDObjectTyp
                Dim Anzahl As Integer

                Typ = CType(UtilInt.NZ(Row("Typ")), KDObjectTyp)
                Anzahl = UtilInt.NZ(Row("Anzahl"))

                ' One or two elements of a type hang directly under the parent node.
                If Anzahl <= 2 Then
                    BaumAddSubElements(BaumAdr, SearchBaumAdr, ParentAnlage, ParentNode, ParentBaumElement, Typ, Anzahl)
                Else
                    ' mehr als 2 Elemente dieses Typs, dann einen Knoten einbauen, der Rausklicken ist
                    Dim NewParentNode As TreeNode
                    NewParentNode = Nothing
                    ' For example, 3 equipment items get an "Anlagen (3)" node with the three
                    ' items under it. Other types with more than two elements are still added
                    ' directly under the parent.
                    If Typ = KDObjectTyp.Adresse Then
                        NewParentNode = BaumAddAdressen(BaumAdr, ParentNode, Anzahl)
                    ElseIf Typ = KDObjectTyp.Beschreibung Then
                        NewParentNode = BaumAddAnlagen(BaumAdr, ParentNode, Anzahl)
                    Else
                        NewParentNode = ParentNode
                    End If
                    BaumAddSubElements(BaumAdr, SearchBaumAdr, ParentAnlage, NewParentNode, ParentBaumElement, Typ, Anzahl)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Reads the child rows of one type and adds each one through BaumAddSubElem. For more than
    ''' five sub-addresses while a search address is known, only the sub-address on the path to the
    ''' focused address is added, so large trees stay short. The user can load the rest later from
    ''' the group node.
    ''' </summary>
    Private Sub BaumAddSubElements(ByVal BaumAdr As KDBaumAdresse, ByVal SearchBaumAdr As KDBaumAdresse, ByVal ParentAnlage As KDAnlage, ByVal ParentNode As TreeNode,
                                ByVal ParentBaumElement As KDBaum, ByVal ElementsTyp As KDObjectTyp, ByVal ElementsAnzahl As Integer)
        Dim BaumElemColl As KDBaumCollection
        BaumElemColl = Nothing
        ' More than five addresses also means more than two, so ParentNode here is the "Adressen
        ' (n)" group node.
        If ElementsTyp = KDObjectTyp.Adresse AndAlso ElementsAnzahl > 5 AndAlso Not SearchBaumAdr Is Nothing Then
            ' mehr als 5 Unteradressen
            ' gibt es keine letzte Bearbeitungs Adresse od. ist dies die letzte Bearbeitungs Adresse, dann nur die 5 anzeigen
            _Baum.Invoke(CType(AddressOf BaumNodeSetText, DelBaumNodeSetText), ParentNode, ParentNode.Text & "...")
            ' evlt. nur Unteradresse hinzufügen über die auch Suche ausgelöst wurde
            If Not _LastEditAdresse Is Nothing Then ' bestimmen, ob SuchAdresse im Baum enhalten
                ' With a focused address, first checks whether it hangs directly under this
                ' parent.
                BaumElemColl = GetBaumElementeByTyp(ParentBaumElement.BaumID, ElementsTyp, _LastEditAdresse.Nummer)
                ' Not a direct child: looks for the sibling address that lies on the focused
                ' address's path to the root, so the branch leading down to it is shown.
                If BaumElemColl.Count <= 0 Then
                    If Not _LastEditAdresse_ParentBaumElemAdrs Is Nothing Then
                        Dim AdrsColl As KDBaumCollection
                        AdrsColl = GetBaumElementeByTyp(ParentBaumElement.BaumID, KDObjectTyp.Adresse)
                        For Each Adr As KDBaum In AdrsColl
                            ' The path collection was filled by GetRootAdrBaumElement from
                            ' GenerateBaum. The match replaces BaumElemColl with just that one
                            ' sibling row.
                            If _LastEditAdresse_ParentBaumElemAdrs.Contains(Adr.BaumID) Then ' ist die, in dieser ParentNode enthaltene Suchadresse im Baum enhalten
                                ' dann die Elemente des Akt. ParentNodes vom RootNode ermitteln und hinzufügen
                                BaumElemColl = GetBaumElementeByTyp(Adr.ParentID, Adr.Typ, Adr.ObjektID)
                            End If
                        Next
                    End If
                Else
                    ' Found directly: the focused address is cleared so that later address groups
                    ' in this build fall back to the searched address.
                    _LastEditAdresse = Nothing ' für die darüber liegenden Unteradressen
                End If
            Else
                ' Without a focused address, the same path search runs for the address that
                ' started the build.
                BaumElemColl = GetBaumElementeByTyp(ParentBaumElement.BaumID, ElementsTyp, SearchBaumAdr.Nummer)
                If BaumElemColl.Count <= 0 Then
                    If Not _ParentBaumElemAdrsOfSearchAdr Is Nothing Then
                        Dim AdrsColl As KDBaumCollection
                        AdrsColl = GetBaumElementeByTyp(ParentBaumElement.BaumID, KDObjectTyp.Adresse)
                        For Each Adr As KDBaum In AdrsColl
                            If _ParentBaumElemAdrsOfSearchAdr.Contains(Adr.BaumID) Then ' ist die, in dieser ParentNode enthaltene Suchadresse im Baum enhalten
                                ' dann die Elemente des Akt. ParentNodes vom RootNode ermitteln und hinzufügen
                                BaumElemColl = GetBaumElementeByTyp(Adr.ParentID, Adr.Typ, Adr.ObjektID)
                            End If
                        Next
                    End If
                End If
            End If
        Else
            ' Every other case loads all rows of this type under the parent.
            BaumElemColl = GetBaumElementeByTyp(ParentBaumElement.BaumID, ElementsTyp)
        End If

        ' If no matching sub-address was found, nothing is added and the group node stays with its
        ' "..." text.
        If Not BaumElemColl Is Nothing Then
            For Each BaumElement As KDBaum In BaumElemColl
                BaumAddSubElem(BaumAdr, SearchBaumAdr, ParentAnlage, ParentNode, BaumElement)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Loads all sub-addresses of ParentBaumElement into the group node. It skips the address
    ''' already shown there (the first address child of the node), so a partially loaded group is
    ''' completed without duplicates.
    ''' </summary>
    Private Sub BaumAddAdrElements(ByVal BaumAdr As KDBaumAdresse, ByVal ParentAnlage As KDAnlage, ByVal ParentNode As TreeNode,
                                   ByVal ParentBaumElement As KDBaum)
        Dim BaumElemColl As KDBaumCollection
        Dim AdrBaumCurElement As KDBaum

        ' alle Unteradressen der ParentAdresse nach lesen (vorausg. dass für diesen Parent Node noch keine Unteradressen eingelesen wurden)
        BaumElemColl = GetBaumElementeByTyp(ParentBaumElement.BaumID, KDObjectTyp.Adresse)
        ' Only the first address child is checked, which matches the single address that
        ' BaumAddSubElements adds for large groups.
        AdrBaumCurElement = GetSubNodeAdrBaumElement(ParentNode)

        If Not BaumElemColl Is Nothing Then
            For Each BaumElement As KDBaum In BaumElemColl
                If Not AdrBaumCurElement Is Nothing AndAlso BaumElement.ObjektID = AdrBaumCurElement.ObjektID Then
                    ' dieses Element ist schon in der Baumteileinheit vorhanden, also nicht nochmal anzeigen
                Else
                    ' The parent's address is passed as the search address, so matching nodes can
                    ' become _SearchAdrNode.
                    BaumAddSubElem(BaumAdr, BaumAdr, ParentAnlage, ParentNode, BaumElement)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Fills an opened process node with one leaf per process, newest recording date first.
    ''' Processes are filtered by equipment when the node belongs to an equipment item, else by
    ''' customer number; with neither, nothing is read.
    ''' </summary>
    Private Sub BaumAddVorgElements(ByVal BaumAdr As KDBaumAdresse, ByVal ParentAnlage As KDAnlage, ByVal ParentNode As TreeNode,
                                   ByVal ParentBaumElement As KDBaum)
        Dim WhereFilter As String
        If Not ParentAnlage Is Nothing Then
            WhereFilter = " Ausstattungsnummer=" & ParentAnlage.AnlageID
        ElseIf Not BaumAdr Is Nothing Then
            WhereFilter = " KundenNummer=" & BaumAdr.Nummer
        Else
            Return
        End If

        Dim Tab As DataTable
        ' The shown date is the invoice date when set, else the recording date. The sort still
        ' uses the recording date, so the shown dates need not be in order.
        Tab = Allgemein.KDConnect.SqlConnector.GetData("SELECT CASE WHEN [RechnungsDatum] IS NULL THEN [ErfassungsDatum] ELSE [Rechnungsdatum] END As Datum, Nummer, " & _
             " Bezeichnung, 0 As Gesamt " & _
             " FROM KleinteilKopf " & _
             " WHERE Gruppe=1 AND " & WhereFilter & " ORDER BY ErfassungsDatum DESC")

        If Not Tab Is Nothing Then
            For Each Row As DataRow In Tab.Rows
                ' Each row becomes a KDBaumVorgang, which BaumAddVorgang stores in the node tag
                ' for the detail form.
                Dim Vorg As New KDBaumVorgang()
                Vorg.Nummer = UtilString.NZ(Row("Nummer"))
                Vorg.Datum = UtilDate.NZ(Row("Datum"))
                Vorg.Bezeichnung = UtilString.NZ(Row("Bezeichnung"))
                BaumAddVorgang(BaumAdr, ParentNode, ParentAnlage, Vorg)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Adds one KD_Baum row as a node and then recurses into its children. Address and equipment
    ''' rows open a new context: their children get the new address or equipment item, while all
    ''' other types keep the parent's context.
    ''' </summary>
    Private Sub BaumAddSubElem(ByVal BaumAdr As KDBaumAdresse, ByVal SearchBaumAdr As KDBaumAdresse, ByVal ParentAnlage As KDAnlage, ByVal ParentNode As TreeNode,
                                ByVal BaumElement As KDBaum)
        Dim Node As TreeNode
        Node = ParentNode
        Dim NewBaumAdr As KDBaumAdresse
        NewBaumAdr = BaumAdr
        Dim NewParentAnlage As KDAnlage
        NewParentAnlage = ParentAnlage

        ' Typ values without a case here (none of the listed ones) add no node and leave Node as
        ' the parent, so their children hang under the parent.
        Select Case BaumElement.Typ
            Case KDObjectTyp.Adresse
                ' A sub-address gets its own due-date notice and process nodes, just like a root
                ' address.
                NewBaumAdr = New KDBaumAdresse(BaumElement.ObjektID)
                NewBaumAdr.Nachlesen()
                Node = BaumAddAdresse(NewBaumAdr, BaumElement, ParentNode)
                BaumAddFälligeMeldung(NewBaumAdr, Node)
                BaumAddVorgänge(NewBaumAdr, Node)
                ' A sub-address with the searched number becomes the node selected after the
                ' build.
                If Not SearchBaumAdr Is Nothing AndAlso NewBaumAdr.Nummer = SearchBaumAdr.Nummer Then
                    _SearchAdrNode = Node
                End If
            ' Beschreibung rows are equipment items. The KDAnlage loaded here becomes the
            ' equipment context for all nodes below it.
            Case KDObjectTyp.Beschreibung
                NewParentAnlage = New KDAnlage(BaumElement.ObjektID)
                NewParentAnlage.Nachlesen()
                Node = BaumAddAnlage(BaumAdr, BaumElement, ParentNode, NewParentAnlage)
                BaumAddFälligeMeldung(BaumAdr, Node, NewParentAnlage)
                BaumAddVorgänge(BaumAdr, Node, NewParentAnlage)
                BaumAddEinsätzeZeiten(BaumAdr, Node, NewParentAnlage)
            ' The element types from here on keep the parent's equipment item, so a contract under
            ' equipment is tied to that item.
            Case KDObjectTyp.Messwerte
                Node = BaumAddMesswerte(BaumAdr, BaumElement, ParentNode, ParentAnlage)
            Case KDObjectTyp.Fälligkeiten
                Node = BaumAddFälligkeiten(BaumAdr, BaumElement, ParentNode, ParentAnlage)
            Case KDObjectTyp.Vertrag
                Node = BaumAddVertrag(BaumAdr, BaumElement, ParentNode, ParentAnlage)
            Case KDObjectTyp.Positionen
                Node = BaumAddPositionen(BaumAdr, BaumElement, ParentNode, ParentAnlage)
            Case KDObjectTyp.Hyperlinks
                Node = BaumAddHyperlinks(BaumAdr, BaumElement, ParentNode, ParentAnlage)
            Case KDObjectTyp.Checkliste
                Node = BaumAddCheckListe(BaumAdr, BaumElement, ParentNode, ParentAnlage)
            Case KDObjectTyp.Bilder
                Node = BaumAddBilder(BaumAdr, BaumElement, ParentNode, ParentAnlage)
            Case KDObjectTyp.IndividuelleCheckliste
                Node = BaumAddIndividCheckListe(BaumAdr, BaumElement, ParentNode, ParentAnlage)
        End Select

        ' Records the node for a pending element selection, for example after an add, move or
        ' delete.
        If _SearchBaumID > 0 AndAlso BaumElement.BaumID = _SearchBaumID Then
            _SearchBaumIDNode = Node
        End If
        ' A depth of 30 or more is taken as a cycle in the ParentID chain. The build stops
        ' descending and the cancel flag makes GenerateBaum stop before its next root address.
        If Node.Level >= 30 Then
            MsgBox("Baum enthält Endlosschleife. Bitte Baum auf Konsistenz prüfen.", MsgBoxStyle.Critical, "Logik-Fehler in der Baum-Struktur")
            _MainForm.SucheAbbrechenClicked = True
        Else
            ' The recursion continues with the possibly new address and equipment context.
            BaumAddElements(NewBaumAdr, SearchBaumAdr, NewParentAnlage, Node, BaumElement)
        End If

    End Sub

    ''' <summary>
    ''' Reads all child rows of one type, with no ObjektID filter.
    ''' </summary>
    Private Function GetBaumElementeByTyp(ByVal nParentID As Integer, ByVal nTyp As KDObjectTyp) As KDBaumCollection
        Return GetBaumElementeByTyp(nParentID, nTyp, 0)
    End Function
    ''' <summary>
    ''' Returns the KD_Baum children of nParentID with type nTyp, optionally only those pointing at
    ''' nObjektID (0 or less means all). Addresses are ordered by the configured Adressen column,
    ''' equipment by name or ObjektID, and everything else by ObjektID. The result is empty, never
    ''' Nothing.
    ''' </summary>
    Private Function GetBaumElementeByTyp(ByVal nParentID As Integer, ByVal nTyp As KDObjectTyp, ByVal nObjektID As Integer) As KDBaumCollection
        Dim Col As New KDBaumCollection()
        Dim Cmd As SqlClient.SqlCommand
        Dim Tab As DataTable

        Cmd = Allgemein.KDConnect.SqlConnector.CreateSqlCommand()

        '  erst einmal return Tabelle mit den Baum Elementen
        Cmd.CommandText = ""

        Dim ObjektIDFilt As String
        ObjektIDFilt = ""
        ' Only a positive ObjektID narrows the query, for example to the one sub-address on a
        ' search path.
        If nObjektID > 0 Then
            ObjektIDFilt = " AND b.ObjektID=" & nObjektID & " "
        End If

        Dim Join, Orderby, Select1 As String
        Join = ""
        Select1 = ""
        ' The join and ORDER BY are built before the SELECT prefix, because the address sort may
        ' add the UnterGruppeText column to the select list.
        If nTyp = KDObjectTyp.Adresse Then
            ' Sorting by subgroup orders by the selected alias; any other preset names a column of
            ' the joined Adressen table, for example "Nummer" gives ORDER BY a.Nummer.
            If _KDBaumAdrSortierung = "UnterGruppeText" Then
                Select1 = ", ag.Gruppe AS UnterGruppeText "
                Orderby = " " & _KDBaumAdrSortierung
            Else
                Orderby = "a." & _KDBaumAdrSortierung
            End If

            Cmd.CommandText += " LEFT JOIN Adressen As a ON a.Gruppe=1 AND a.Nummer=b.ObjektID " & _
                " LEFT JOIN AdrGruppe As ag ON ag.Nummer=a.UnterGruppe WHERE b.ParentID=@ParentID AND b.Typ=@Typ " & ObjektIDFilt & " ORDER BY " & Orderby
        ElseIf nTyp = KDObjectTyp.Beschreibung Then
            ' Sorting by name needs the join to KD_Anlagen; otherwise the equipment rows keep
            ' ObjektID order.
            If _KDBaumAnlageSortierung = KdBaumAnlagenSortierOption.Bezeichnung Then
                Cmd.CommandText += " LEFT JOIN KD_Anlagen As ka ON ka.AnlageID=b.ObjektID " & _
                " WHERE b.ParentID=@ParentID AND b.Typ=@Typ " & ObjektIDFilt & " ORDER BY ka.Bezeichnung"
            Else
                Cmd.CommandText += " WHERE b.ParentID=@ParentID AND b.Typ=@Typ " & ObjektIDFilt & " ORDER BY ObjektID"
            End If

        Else
            Cmd.CommandText += " WHERE b.ParentID=@ParentID AND b.Typ=@Typ " & ObjektIDFilt & " ORDER BY ObjektID"
        End If

        ' Prepends the select list, giving for example "SELECT b.BaumID, ... FROM KD_Baum As b
        ' WHERE b.ParentID=@ParentID AND b.Typ=@Typ ORDER BY ObjektID" for a non-address type.
        Cmd.CommandText = "SELECT b.BaumID, b.ParentID, b.Typ, b.ObjektID " & Select1 & " FROM KD_Baum As b " & Cmd.CommandText

        ' Parent ID and type go in as parameters; only the numeric ObjektID filter and the checked
        ' sort column are spliced into the text.
        Cmd.Parameters.AddWithValue("@ParentID", nParentID)
        Cmd.Parameters.AddWithValue("@Typ", nTyp)

        Tab = Allgemein.KDConnect.SqlConnector.GetData(Cmd)

        If Not Tab Is Nothing Then
            For Each Row As DataRow In Tab.Rows
                Dim BaumElement As New KDBaum()
                BaumElement.BaumID = UtilInt.NZ(Row("BaumID"))
                BaumElement.ParentID = UtilInt.NZ(Row("ParentID"))
                BaumElement.Typ = CType(UtilInt.NZ(Row("Typ")), KDObjectTyp)
                BaumElement.ObjektID = UtilInt.NZ(Row("ObjektID"))
                Col.Add(BaumElement)
            Next
        End If

        Return Col

    End Function

    ''' <summary>
    ''' Climbs from nBaumIDSearchAdr through the ParentID chain to the top row and returns it. Along
    ''' the way it collects every address row, the start row included, into the ByRef collection.
    ''' For example, with chain 17 → 9 → 3 and ParentID 0 at row 3, it reads 17, 9 and 3 and returns
    ''' row 3.
    ''' </summary>
    Private Function GetRootAdrBaumElement(ByVal nBaumIDSearchAdr As Integer, ByRef nParentBaumElemAdrsOfSearchAdr As KDBaumCollection) As KDBaum
        Dim ParentBaumElemID As Integer
        Dim TeileinheitelementKette As Integer ' Abbruchbedingung für Endlosschleife bei Rekursion
        ParentBaumElemID = nBaumIDSearchAdr

        Dim BaumElem As KDBaum

        BaumElem = Nothing
        TeileinheitelementKette = 0
        ' aufsteigend bis Partenode Adresse Baumteileinheit enthält und kein Parent mehr da ist, also root Node in dem die konkrete Adresse auf die Baumteileinheit zeigt.

        ' Vorteil hier aufsteigend zu gehen: Es ist egal wieviele unter mehrerer Wurzelknoten im Baum zu der selben Baumteileinheit stehen

        nParentBaumElemAdrsOfSearchAdr = New KDBaumCollection()
        Do
            BaumElem = New KDBaum(ParentBaumElemID)
            BaumElem.Nachlesen()
            ' The next parent is read before the checks, so the loop ends once a row with ParentID
            ' 0 or less has been processed.
            ParentBaumElemID = BaumElem.ParentID ' nächsten Parent lesen
            ' Address rows on the path let BaumAddSubElements recognise the branch that leads down
            ' to the searched address.
            If BaumElem.Typ = KDObjectTyp.Adresse Then ' welcher Parent Objcet enthält die Adresse damit in weiter oben in Baum die gleiche Adresse gefunden wird
                nParentBaumElemAdrsOfSearchAdr.Add(BaumElem)
            End If
            TeileinheitelementKette += 1
        Loop Until ParentBaumElemID <= 0 OrElse TeileinheitelementKette >= 30
        ' A cycle returns Nothing after the warning, so GetRootAdr returns Nothing and the address
        ' is skipped.
        If TeileinheitelementKette >= 30 Then
            MsgBox("Baum enthält Endlosschleife. Bitte Baum auf Konsistenz prüfen.", MsgBoxStyle.Critical, "Logik-Fehler in der Baum-Struktur")
            Return Nothing
        End If
        Return BaumElem

    End Function

    ''' <summary>
    ''' Returns the KD_Baum row of the node's parent. The "Adressen" and "Vorgänge" nodes carry no
    ''' row themselves, so the reload handlers use this to find the element their entries belong to.
    ''' </summary>
    Private Function GetParentNodeBaumElement(ByVal nTreeNode As TreeNode) As KDBaum
        If nTreeNode Is Nothing OrElse nTreeNode.Parent Is Nothing OrElse nTreeNode.Parent.Tag Is Nothing Then Return Nothing
        Dim KDTag As KDBaumTag

        KDTag = TryCast(nTreeNode.Parent.Tag, KDBaumTag)
        If Not KDTag Is Nothing Then
            Return KDTag.KDBaumObject
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the tree row of the first address child of nParentNode, or Nothing.
    ''' BaumAddAdrElements uses it to skip the sub-address that is already shown.
    ''' </summary>
    Private Function GetSubNodeAdrBaumElement(ByVal nParentNode As TreeNode) As KDBaum
        If nParentNode Is Nothing Then Return Nothing
        Dim KDTag As KDBaumTag

        For Each SubNode As TreeNode In nParentNode.Nodes
            KDTag = TryCast(SubNode.Tag, KDBaumTag)
            If Not KDTag Is Nothing Then
                If KDTag.ElementTyp = KDBaumElementOption.Adresse Then Return KDTag.KDBaumObject
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Needs _Baum to be set, so SetProviderParameters or a constructor with a tree must run first.
    ''' Presets load before the image list is attached and the equipment icons are added to it.
    ''' </summary>
    Public Sub Init() Implements IKDBaumProvider.Init
        LoadVorgabewerte()
        _Baum.ImageList = App.Bilder.ImageListMenueImage
        LoadAnlagenPictures()
    End Sub
    ''' <summary>
    ''' A non-Nothing main node switches the provider to main-node mode; a later call with Nothing
    ''' does not switch it back.
    ''' </summary>
    Public Sub SetProviderParameters(ByVal nBaum As TreeView, ByVal nMainNode As TreeNode, ByVal nMainForm As IBaumMainForm) Implements IKDBaumProvider.SetProviderParameters
        If Not nMainNode Is Nothing Then
            _GenerateBaumOpt = GenerateBaumOption.AddElementsToMainNode
        End If
        _Baum = nBaum
        _MainNode = nMainNode
        _MainForm = nMainForm
    End Sub
    ''' <summary>
    ''' Creates an unattached provider; SetProviderParameters must be called before Init.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The mode is set explicitly after chaining, so this overload always builds at the tree's top
    ''' level.
    ''' </summary>
    Public Sub New(ByVal nBaum As TreeView, ByVal nMainForm As IBaumMainForm)
        Me.New(nBaum, Nothing, nMainForm)
        _GenerateBaumOpt = GenerateBaumOption.AddElementsToBaum
    End Sub
    ''' <summary>
    ''' All constructors end here, so the mode rule of SetProviderParameters applies to them as
    ''' well.
    ''' </summary>
    Public Sub New(ByVal nBaum As TreeView, ByVal nMainNode As TreeNode, ByVal nMainForm As IBaumMainForm)
        SetProviderParameters(nBaum, nMainNode, nMainForm)
    End Sub

#Region "SuchePopUp"

    ''' <summary>
    ''' Returns the collection that receives root nodes: the tree's top level or the main node's
    ''' children, depending on the mode. It returns Nothing when the needed control is missing.
    ''' </summary>
    Public Function GetStartNodeColl() As TreeNodeCollection
        If _GenerateBaumOpt = GenerateBaumOption.AddElementsToBaum Then
            If Not _Baum Is Nothing Then
                Return _Baum.Nodes
            End If
        Else
            If Not _MainNode Is Nothing Then
                Return _MainNode.Nodes
            End If
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Rebuilds the current address list after an address has been moved to the top level. The
    ''' moved address takes the place of its former parent, and the moved address itself is added.
    ''' For example, list {100, 200} with address 200 moved up from under parent 150 becomes {100,
    ''' 150, 200}, with the moved row selected.
    ''' </summary>
    Public Sub LetzteSuchAuswahlUndZusätzlicheAdresseAnzeigen(ByVal Adresse As Adresse, ByVal AdresseLetzteParentAdresse As Adresse, ByVal AdresseBaumIDForSelection As Integer)
        ' letze Adressen in der Baumteileinheit enthalten? (Baumteileinheit = in einem Baum von einem Root Knoten ausgehend alle Unterknoten und Elemente die zu einer anderen NEben Adresse hören)
        ' Falls mehrfach zu der Adresse ADresse Knoten enthalten sind, dann werden alle Unterknoten dieser Adresse und andere gefundene Elemente dre Baumteileinheit angezeigt 
        ' Alle Elemente der Baumteileinheit werden aufgezählt, mehrfach ermittelte nur
        _SearchBaumID = AdresseBaumIDForSelection
        _LastEditAdresse = New KDBaumAdresse(Adresse.Nummer)  ' Grundlage dafür bestimmen, ob verzweigte Adresse über gesuchte Unteradressen raufzählen oder mehr als 5 Unteradresse aufzeigen
        Dim AdrsForAnzeige As New AdresseCollection()
        For Each BSA As KDBaumAdresse In _SelAdressen
            Dim AdresseNode As Adresse
            ' The list entry for the moved address is replaced by its former parent, so the
            ' parent's tree, which lost the address, is shown too.
            If BSA.Nummer = Adresse.Nummer Then
                AdresseNode = AdresseLetzteParentAdresse
            Else
                AdresseNode = New Adresse(BSA.Nummer, AdrGruppe.Kunde)
            End If
            ' Contains on the number keeps each address once, even when the former parent was
            ' already in the list.
            If Not AdresseNode Is Nothing AndAlso Not AdrsForAnzeige.Contains(AdresseNode.Nummer) Then ' muss eigentlich gefunden werden in Method
                AdrsForAnzeige.Add(AdresseNode)
            End If
        Next
        ' The moved address is now a root of its own, so it is added if the loop did not already
        ' include it.
        If Not AdrsForAnzeige.Contains(Adresse.Nummer) Then
            AdrsForAnzeige.Add(Adresse)
        End If
        ShowAdressen(AdrsForAnzeige)
    End Sub
    ''' <summary>
    ''' Rebuilds the current list without the given address, for example after it was dropped under
    ''' another element. The new parent's root is expected to be in the list already, and the moved
    ''' row is selected.
    ''' </summary>
    Public Sub LetzteSuchAuswahlAnzeigenUndSpezielleAdresseEntfernen(ByVal Adresse As Adresse, ByVal AdresseBaumIDForSelection As Integer)
        _SearchBaumID = AdresseBaumIDForSelection
        _LastEditAdresse = New KDBaumAdresse(Adresse.Nummer)  ' Grundlage dafür bestimmen, ob verzweigte Adresse über gesuchte Unteradressen raufzählen oder mehr als 5 Unteradresse aufzeigen
        Dim AdrsForAnzeige As New AdresseCollection()
        For Each BSA As KDBaumAdresse In _SelAdressen
            If BSA.Nummer <> Adresse.Nummer Then
                AdrsForAnzeige.Add(New Adresse(BSA.Nummer, AdrGruppe.Kunde))
            End If
        Next
        ShowAdressen(AdrsForAnzeige)
    End Sub
    ''' <summary>
    ''' Replays the last stored search or address list. A positive SelectBaumID is selected after
    ''' the rebuild, and the address owning that row becomes the focused address, so the branch down
    ''' to it is shown even inside large address groups.
    ''' </summary>
    Public Sub LetzteSuchAuswahlAnzeigen(Optional SelectBaumID As Integer = -1)
        Dim NeueAdresse As Adresse
        If SelectBaumID > 0 Then
            _SearchBaumID = SelectBaumID
            NeueAdresse = KDBaumProviderBasis.GetAdresseFromBaumID(SelectBaumID)
            If Not NeueAdresse Is Nothing Then _LastEditAdresse = New KDBaumAdresse(NeueAdresse.Nummer) ' Grundlage dafür bestimmen, ob verzweigte Adresse über gesuchte Unteradressen raufzählen oder mehr als 5 Unteradresse aufzeigen
        End If
        ' The store calls back either SucheStarten or ShowAdressen, depending on what was recorded
        ' last.
        KDBaumAnzeigeSpeicher.LetzteSuchAuswahlAnzeigen(AddressOf SucheStarten, AddressOf ShowAdressen)
    End Sub
    ''' <summary>
    ''' Runs a text search for customers. Several hits open a selection dialog and show the chosen
    ''' addresses. One hit or none builds the tree directly and stores the search term for replay.
    ''' SuchBegriff is ByRef so that the caller's search text can be cleared.
    ''' </summary>
    Public Sub SucheStarten(ByRef SuchBegriff As String, Optional ByVal MeldungAusgeben As Boolean = False)
        _MainForm.Cursor = Cursors.WaitCursor
        ' Fuzzy search defaults to on when the registry has no value.
        Dim UngenaueSuche As Boolean = RegistryBool.GetSetting(RegistrySection.Baum, "BaumUngenaueSuche", True)
        Dim AdrList As KDBaumAdresseCollection

        AdrList = KDConnect.DatenSucheNeuResultKDBaumAdressObjects(SuchBegriff, AdrGruppe.Kunde, _SuchFelderOption, UngenaueSuche)
        ' Several hits go through the selection dialog instead of showing all of them at once.
        If Not AdrList Is Nothing AndAlso AdrList.Count > 1 Then
            Dim AdrColl As AdresseCollection
            AdrColl = Adresse.SuchenMehrfachAuswahl(AdrGruppe.Kunde, SuchBegriff, False)
            If Not AdrColl Is Nothing Then
                ' Once the user has chosen addresses, the search text is cleared for the caller.
                If AdrColl.Count > 0 Then
                    SuchBegriff = ""
                End If
                ShowAdressen(AdrColl)
            End If
            _MainForm.Cursor = Cursors.Default
        Else

            ' With MeldungAusgeben set, a single hit shows that address's message before the tree
            ' is built.
            If Not AdrList Is Nothing Then
                If MeldungAusgeben Then
                    If AdrList.Count = 1 Then
                        If Not AdrList.First() Is Nothing Then
                            AdrList.First().MeldungAusgeben()
                        End If
                    End If
                End If
            End If
            ' The term is stored before the build so that LetzteSuchAuswahlAnzeigen can repeat
            ' this search.
            KDBaumAnzeigeSpeicher.SuchbegirffSpeichern(SuchBegriff)
            ' The first hit goes into the recent-address list under LAST_ADRESSE_KEY.
            If Not AdrList Is Nothing AndAlso AdrList.Count > 0 Then
                Dim PULetzteAufrufe As PopUpLetzteAufrufe
                PULetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.Baum, LAST_ADRESSE_KEY)
                PULetzteAufrufe.AddElement(UtilString.NZ(AdrList.ElementAt(0).Nummer))
            End If

            ' Starts the background build even for an empty result, which clears the tree and
            ' shows "0 Sätze".
            BaumAufbauenStarten(AdrList)
            _MainForm.Cursor = Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Shows the tree for one address by wrapping it in a one-element collection.
    ''' </summary>
    Public Sub ShowAdresse(ByVal nSuchAdr As Adresse) Implements IKDBaumProvider.ShowAdresse
        Dim AdrsForAnzeige As New AdresseCollection(nSuchAdr)
        ShowAdressen(AdrsForAnzeige)
    End Sub
    ''' <summary>
    ''' Builds the tree for a given address list and stores that list for replay. Each address is
    ''' reloaded first, and an address whose SuchName stays Nothing after loading is left out.
    ''' </summary>
    Public Sub ShowAdressen(ByVal nSuchAdrs As AdresseCollection)
        _MainForm.Cursor = Cursors.WaitCursor
        Dim AdrList As KDBaumAdresseCollection
        AdrList = New KDBaumAdresseCollection()

        For Each SuchAdr As Adresse In nSuchAdrs
            Dim NA As New KDBaumAdresse(SuchAdr.Nummer)
            NA.Nachlesen()
            If Not NA.SuchName Is Nothing Then
                AdrList.Add(NA)
            End If
        Next

        ' The original list, not the filtered one, is stored, so a replay reloads every entry
        ' again.
        KDBaumAnzeigeSpeicher.AuswahlSpeichern(nSuchAdrs)
        If Not AdrList Is Nothing Then
            If AdrList.Count > 0 Then
                Dim PULetzteAufrufe As PopUpLetzteAufrufe
                PULetzteAufrufe = New PopUpLetzteAufrufe(RegistrySection.Baum, LAST_ADRESSE_KEY)
                PULetzteAufrufe.AddElement(UtilString.NZ(AdrList.ElementAt(0).Nummer))
            End If
        End If

        ' The wait cursor is reset as soon as the worker has started, not when the build finishes.
        BaumAufbauenStarten(AdrList)
        _MainForm.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' The element ID must be set before ShowAdresse, because GenerateBaum looks for it during the
    ''' build.
    ''' </summary>
    Public Sub ShowBaumElement(ByVal nSuchAdr As Adresse, ByVal nBaumID As Integer)
        _SearchBaumID = nBaumID
        ShowAdresse(nSuchAdr)
    End Sub

#End Region

#Region "BaumAufbauenStarten"

    ''' <summary>
    ''' Starts a fresh build for adrList. Any running build is cancelled and waited for, the start
    ''' collection is cleared, and GenerateBaum is started on the worker. The first address's detail
    ''' form is then shown right away on the UI thread while the tree fills.
    ''' </summary>
    Private Sub BaumAufbauenStarten(ByVal adrList As KDBaumAdresseCollection)
        _SelAdressen = adrList
        _BackgroundWorkerBaum.WorkerSupportsCancellation = True
        ' The old worker must finish before the clear below, or it would keep adding nodes to the
        ' emptied tree.
        If _BackgroundWorkerBaum.IsBusy Then
            _BackgroundWorkerBaum.CancelAsync()
            ' DoEvents keeps the UI message loop running while waiting. Without it the worker's
            ' pending Invoke calls could not run and the wait would never end. Cancellation is
            ' noticed only between root addresses.
            While _BackgroundWorkerBaum.IsBusy ' Warten das RunWorkerAsync mit dem Loeschen fertig ist
                Application.DoEvents()
            End While
        End If
        ' Clearing runs on the UI thread, so no Invoke is needed.
        Me.GetStartNodeColl().Clear()
        ' The font is applied only in whole-tree mode; in main-node mode the TreeView is not
        ' changed.
        If _GenerateBaumOpt = GenerateBaumOption.AddElementsToBaum Then _Baum.Font = _KDBaumFont
        _BackgroundWorkerBaum.RunWorkerAsync(adrList)
        ' The detail form shows the first listed address even if that address later gets no tree
        ' node.
        If adrList.Count > 0 Then
            ShowDetailFormAdresse(adrList.ElementAt(0))
        End If
    End Sub

    ' BackgroundWorker Baum.Funktionen
    Private Sub _BackgroundWorkerBaum_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _BackgroundWorkerBaum.DoWork
        ' Runs on the worker thread, which is why every tree and navigator change in GenerateBaum
        ' goes through Invoke.
        GenerateBaum(CType(e.Argument, KDBaumAdresseCollection))
    End Sub

    ''' <summary>
    ''' Nothing is needed here, because GenerateBaum updates labels, expansion and selection itself
    ''' before it returns.
    ''' </summary>
    Private Sub _BackgroundWorkerBaum_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _BackgroundWorkerBaum.RunWorkerCompleted

    End Sub

    ''' <summary>
    ''' Adds a root node to the mode's start collection, with the same image for the normal and
    ''' selected states. It is called only through Invoke.
    ''' </summary>
    Private Function AddNodeToBaum(ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kdBaumTag As KDBaumTag) As TreeNode
        Dim Node As TreeNode
        Node = GetStartNodeColl.Add(key, text, imageKey, imageKey)
        Node.Tag = kdBaumTag
        Return Node
    End Function
    ''' <summary>
    ''' Black counts as "no color", so ordinary nodes keep the TreeView's own fore color.
    ''' </summary>
    Private Function AddNodeToBaumNode(ByVal ParentNode As TreeNode, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kdBaumTag As KDBaumTag) As TreeNode
        Return AddNodeToBaumNode(ParentNode, key, text, imageKey, kdBaumTag, Color.Black)
    End Function
    Private Function AddNodeToBaumNode(ByVal ParentNode As TreeNode, ByVal key As String, ByVal text As String, ByVal imageKey As String, ByVal kdBaumTag As KDBaumTag,
                                       ForeColor As Color) As TreeNode
        Dim Node As TreeNode
        Node = ParentNode.Nodes.Add(key, text, imageKey, imageKey)
        Node.Tag = kdBaumTag
        ' Only a non-black color is set, which is how the due-date notice gets its red text.
        If ForeColor <> Color.Black Then Node.ForeColor = ForeColor
        Return Node
    End Function
    ''' <summary>
    ''' The small helpers from here on each do one UI action and are called through Invoke with the
    ''' matching delegate.
    ''' </summary>
    Private Sub BaumNodeSetText(ByVal Node As TreeNode, ByVal Text As String)
        Node.Text = Text
    End Sub

    Private Sub BaumNodeSetSelected(ByVal Node As TreeNode)
        _Baum.SelectedNode = Node
    End Sub
    Private Sub BaumAddImage(ByVal ImageKey As String, ByVal Image As Icon)
        _Baum.ImageList.Images.Add(ImageKey, Image)
    End Sub
    Private Sub ExpandNode(ByVal Node As TreeNode)
        Node.Expand()
    End Sub
    Private Sub ExpandAllNode(ByVal Node As TreeNode)
        Node.ExpandAll()
    End Sub
    Private Sub ExpandAllBaum()
        _Baum.ExpandAll()
    End Sub

    ''' <summary>
    ''' Writes the record counter of the main form's navigator, for example "2/5 Sätze" during a
    ''' build.
    ''' </summary>
    Private Sub SetBNavLabeText(ByVal text As String)
        _MainForm.BindingNavigatorAdressenCountLabel.Text = text
    End Sub

    ''' <summary>
    ''' Shows the navigator's cancel-search button while a build runs and hides it when the build
    ''' ends.
    ''' </summary>
    Private Sub SetBNavButtonSucheAbbrechenVisible(ByVal Visible As Boolean)
        _MainForm.BindingNavigatorAdressenSucheAbbrechenButton.Visible = Visible
    End Sub


    ''' <summary>
    ''' Worker-side build. It adds one root tree per address and updates the navigator counter.
    ''' Afterwards it expands the first root, selects the search node and, when an element ID was
    ''' requested, that element with its detail form. All control access goes through Invoke, except
    ''' reading node properties.
    ''' </summary>
    Private Sub GenerateBaum(ByVal BaumAdrList As KDBaumAdresseCollection)
        Dim s As String
        Dim ParentNode As TreeNode
        Dim AnzahlAdr As Integer

        ' Node markers from the previous build are cleared, so no stale node is selected.
        _SearchAdrNode = Nothing
        _SearchBaumIDNode = Nothing
        _FirstAdrNodeInBaum = Nothing
        ' The cancel flag is reset here; the cancel button or the depth guard in BaumAddSubElem
        ' sets it again.
        _MainForm.SucheAbbrechenClicked = False
        _MainForm.BindingNavigatorAdressen.Invoke(CType(AddressOf SetBNavButtonSucheAbbrechenVisible, DelBindingNavigatorSetButtonSucheAbbrechenVisible), True)
        _MainForm.BindingNavigatorAdressen.Invoke(CType(AddressOf SetBNavLabeText, DelBindingNavigatorSetLabelText), BaumAdrList.Count & " Sätze")

        ' The path of the focused address is computed once, into
        ' _LastEditAdresse_ParentBaumElemAdrs, which BaumAddSubElements reads while deciding which
        ' sub-address to show. Only the ByRef output is used here.
        If Not _LastEditAdresse Is Nothing Then
            Dim BaumElementIDSearchAdr As Integer
            BaumElementIDSearchAdr = GetBaumIDFromObjectID(KDObjectTyp.Adresse, _LastEditAdresse.Nummer) ' bestimmen, ob SuchAdresse im Baum enhalten
            GetRootAdrBaumElement(BaumElementIDSearchAdr, _LastEditAdresse_ParentBaumElemAdrs) ' wir bestimmen zunächst alle Parent Elemente der Adresse
        End If

        For Each BaumAdr As KDBaumAdresse In BaumAdrList
            ' Set when BaumAufbauenStarten cancels for a newer build. The button is hidden and the
            ' loop leaves without touching the tree further.
            If _BackgroundWorkerBaum.CancellationPending Then
                _MainForm.BindingNavigatorAdressen.Invoke(CType(AddressOf SetBNavButtonSucheAbbrechenVisible, DelBindingNavigatorSetButtonSucheAbbrechenVisible), False)
                Return
            End If
            ' evlt. neue Suche gestartet
            If _MainForm.SucheAbbrechenClicked Then
                ' The user or the depth guard asked to stop; marking the worker cancelled lets a
                ' following build start without waiting.
                _BackgroundWorkerBaum.CancelAsync()
                _MainForm.BindingNavigatorAdressen.Invoke(CType(AddressOf SetBNavButtonSucheAbbrechenVisible, DelBindingNavigatorSetButtonSucheAbbrechenVisible), False)
                Return
            End If
            Dim ResultGetRootAdr As KDBaumProvider.ResultGetRootAdr
            ' Nothing here (declined creation, cycle, no row) skips the address without counting
            ' it.
            ResultGetRootAdr = GetRootAdr(BaumAdr)
            If Not ResultGetRootAdr Is Nothing AndAlso Not ResultGetRootAdr.KDBaumAdresseRoot Is Nothing AndAlso Not ResultGetRootAdr.KDBaumObjectRoot Is Nothing Then
                ParentNode = BaumAddAdresse(ResultGetRootAdr.KDBaumAdresseRoot, ResultGetRootAdr.KDBaumObjectRoot)
                ' The root is the default selection; a matching sub-address found during the
                ' recursion replaces it.
                _SearchAdrNode = ParentNode
                If _FirstAdrNodeInBaum Is Nothing Then
                    _FirstAdrNodeInBaum = ParentNode
                End If
                BaumAddFälligeMeldung(ResultGetRootAdr.KDBaumAdresseRoot, ParentNode)
                BaumAddVorgänge(ResultGetRootAdr.KDBaumAdresseRoot, ParentNode)
                ' Children are built in the root address's context, while the originally searched
                ' address decides which sub-addresses are matched.
                BaumAddElements(ResultGetRootAdr.KDBaumAdresseRoot, BaumAdr, Nothing, ParentNode, ResultGetRootAdr.KDBaumObjectRoot)
                AnzahlAdr += 1
                ' Progress shows added roots against listed addresses, so skipped addresses keep
                ' the first number lower, for example "2/3 Sätze".
                _MainForm.BindingNavigatorAdressen.Invoke(CType(AddressOf SetBNavLabeText, DelBindingNavigatorSetLabelText), AnzahlAdr & "/" & BaumAdrList.Count & " Sätze")
            End If
        Next
        ' Singular text for exactly one root, plural otherwise, including "0 Sätze".
        If AnzahlAdr = 1 Then
            s = "1 Satz"
        Else
            s = AnzahlAdr & " Sätze"
        End If
        _MainForm.BindingNavigatorAdressen.Invoke(CType(AddressOf SetBNavLabeText, DelBindingNavigatorSetLabelText), s)
        _MainForm.BindingNavigatorAdressen.Invoke(CType(AddressOf SetBNavButtonSucheAbbrechenVisible, DelBindingNavigatorSetButtonSucheAbbrechenVisible), False)

        ' Only the first root is fully expanded; later roots stay collapsed.
        BaumAufklappen()
        If Not _SearchAdrNode Is Nothing Then
            _Baum.Invoke(CType(AddressOf BaumNodeSetSelected, DelBaumNodeSetSelected), _SearchAdrNode)
        End If
        ' An element selection wins over the address selection because it is applied last, and it
        ' also opens that element's detail form.
        If Not _SearchBaumIDNode Is Nothing Then
            ' Assigning Nothing to the Integer gives 0, so later builds select no element unless a
            ' caller sets a new ID.
            _SearchBaumID = Nothing
            _Baum.Invoke(CType(AddressOf BaumNodeSetSelected, DelBaumNodeSetSelected), _SearchBaumIDNode)
            If Not _SearchBaumIDNode.Tag Is Nothing AndAlso TypeOf (_SearchBaumIDNode.Tag) Is KDBaumTag Then
                _Baum.Invoke(CType(AddressOf ShowDetailForm, DelShowDetailForm), _SearchBaumIDNode.Tag)
            End If
        End If
        ' Both fields are cleared so that the next build, for example from a process click, is not
        ' narrowed to this address's path.
        _LastEditAdresse = Nothing ' sonst bei vorgang klick kein suchen möglich
        _LastEditAdresse_ParentBaumElemAdrs = Nothing ' sonst bei vorgang klick kein suchen möglich
    End Sub

    ' Baum aufklappen
    ' möglichkeiten
    '   Der erste suchadresse aufklappen; Problem: für diese Adresse könnten nachher viel Unteradressen gefunden
    '   werden
    '   Erste adresse aufklappen

    Private Sub BaumAufklappen()
        ' Expands the first root and everything below it; nothing happens when the build added no
        ' root.
        If Not _FirstAdrNodeInBaum Is Nothing Then
            _Baum.Invoke(CType(AddressOf ExpandAllNode, DelTreeViewExpandNode), _FirstAdrNodeInBaum)
        End If
    End Sub

    ' Baum.TreeView Funktionen
    Private Sub _Baum_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _Baum.MouseDown
        ' Right-click selects the node under the cursor before the menu opens, so menu handlers
        ' that read SelectedNode act on the clicked node.
        Dim Node As TreeNode
        Dim BaumTag As KDBaumTag

        ' In main-node mode this provider ignores mouse-down, so only the TreeView's own handling
        ' applies.
        If _GenerateBaumOpt = GenerateBaumOption.AddElementsToMainNode Then Return
        ' The event coordinates are already client coordinates, unlike in the drag events below.
        Node = _Baum.GetNodeAt(New Point(e.X, e.Y))
        If Not Node Is Nothing Then
            _Baum.SelectedNode = Node
        End If
        BaumTag = Nothing
        If Not _Baum.SelectedNode Is Nothing Then
            BaumTag = TryCast(_Baum.SelectedNode.Tag, KDBaumTag)
        End If
        ' A right-click on empty space uses whatever node is still selected, or no tag at all,
        ' which leaves only the settings item.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CreatePopUpMenueBaum(BaumTag)
        End If
    End Sub

    ''' <summary>
    ''' Starts a move drag with the dragged TreeNode as data, which DragDrop later reads back by
    ''' type.
    ''' </summary>
    Private Sub _Baum_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles _Baum.ItemDrag
        Debug.Print("_Baum_ItemDrag")
        _Baum.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Highlights the node under the cursor and allows a move only onto nodes with a KD_Baum row.
    ''' Group nodes, process nodes and notices refuse the drop; over empty space the effect is left
    ''' unchanged.
    ''' </summary>
    Private Sub _Baum_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _Baum.DragOver
        Dim TRP As Point
        Dim Node As TreeNode
        Debug.Print("_Baum_DragOver")
        If Not e.Data Is Nothing Then
            ' Drag events give screen coordinates, so they are converted before the hit test.
            TRP = _Baum.PointToClient(New Point(e.X, e.Y))
            Node = _Baum.GetNodeAt(TRP)
            If Not Node Is Nothing Then
                _Baum.SelectedNode = Node
                Dim ContainerTag As KDBaumTag = TryCast(Node.Tag, KDBaumTag)
                ' nur akzeptieren, wenn KD Baum Element
                If Not ContainerTag Is Nothing AndAlso Not ContainerTag.KDBaumObject Is Nothing Then
                    ' Any element with a tree row is accepted here; type and cycle rules are
                    ' checked on drop.
                    e.Effect = DragDropEffects.Move
                Else
                    e.Effect = DragDropEffects.None
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves a dropped element. A drop on another element makes it a child of that element, after a
    ''' check that the target is not below the source. A drop on empty space makes a sub-address a
    ''' root. Both paths ask for confirmation and then rebuild the last list with the moved row
    ''' selected.
    ''' </summary>
    Private Sub _Baum_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles _Baum.DragDrop
        Dim TRP As Point
        Dim Target As TreeNode
        Debug.Print("_Baum_DragDrop")
        ' Only TreeNode data is handled, so drags from other controls are ignored.
        If Not e.Data Is Nothing AndAlso e.Data.GetDataPresent(GetType(TreeNode)) Then
            TRP = _Baum.PointToClient(New Point(e.X, e.Y))
            Target = _Baum.GetNodeAt(TRP)
            Dim Source As TreeNode
            Source = TryCast(e.Data.GetData(GetType(TreeNode)), TreeNode)
            If Not Target Is Nothing AndAlso Not Source Is Nothing Then
                Dim ContainerTag As KDBaumTag = TryCast(Target.Tag, KDBaumTag)
                Dim SourceTag As KDBaumTag = TryCast(Source.Tag, KDBaumTag)
                If Not ContainerTag Is Nothing AndAlso Not ContainerTag.KDBaumObject Is Nothing AndAlso Not SourceTag Is Nothing AndAlso Not SourceTag.KDBaumObject Is Nothing Then
                    ' Dropping an element on itself does nothing.
                    If ContainerTag.KDBaumObject.BaumID <> SourceTag.KDBaumObject.BaumID Then
                        ' IsChildID is used here to refuse targets below the source, as the
                        ' message in the else branch says, because moving a parent under its own
                        ' descendant would create a ParentID cycle.
                        If Not KDBaumProviderBasis.IsChildID(SourceTag.KDBaumObject.BaumID, ContainerTag.KDBaumObject.BaumID) Then
                            If EvrovanMsgBox.Show("Soll '" + Source.Text + "' nach '" + Target.Text + "' verschoben werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Verschieben", "Abbrechen", "KDBaum", "Element verschieben", "Element verschieben") = EvrovanMsgBoxResult.EvrovanYes Then
                                KDBaumProviderBasis.BaumElementVerschieben(SourceTag.KDBaumObject.BaumID, ContainerTag.KDBaumObject.BaumID)
                                ' A moved address leaves the list because its tree is now part of
                                ' the target's root; other elements are reselected by BaumID.
                                If SourceTag.KDBaumObject.Typ = KDObjectTyp.Adresse Then
                                    LetzteSuchAuswahlAnzeigenUndSpezielleAdresseEntfernen(New Adresse(SourceTag.KDBaumObject.ObjektID, AdrGruppe.Kunde), SourceTag.KDBaumObject.BaumID)
                                Else
                                    LetzteSuchAuswahlAnzeigen(SourceTag.KDBaumObject.BaumID)
                                End If
                            End If
                        Else
                            MsgBox("Element darf nicht auf Elemente unter sich selbst kopiert werden.", MsgBoxStyle.Exclamation, "Element verschieben")
                        End If
                    End If
                End If
            ElseIf Target Is Nothing AndAlso Not Source Is Nothing Then
                ' target container Baum-Root
                Dim SourceTag As KDBaumTag = TryCast(Source.Tag, KDBaumTag)
                ' Only elements that are not already top-level (ParentID above 0) can be moved to
                ' the top level.
                If Not SourceTag Is Nothing AndAlso Not SourceTag.KDBaumObject Is Nothing AndAlso SourceTag.KDBaumObject.ParentID > 0 Then
                    ' The top level may only hold addresses, matching the root rows that
                    ' GetRootAdr creates.
                    If SourceTag.KDBaumObject.Typ <> KDObjectTyp.Adresse Then
                        MsgBox("Nur Adressen dürfen ein Stammelement sein.", MsgBoxStyle.Exclamation, "Element verschieben")
                    Else
                        If EvrovanMsgBox.Show("Soll '" + Source.Text + "' nach oben verschoben werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Verschieben", "Abbrechen", "KDBaum", "Element verschieben", "Element verschieben") = EvrovanMsgBoxResult.EvrovanYes Then
                            Dim ParentAdr As Adresse
                            ' The former parent's address is read before the move, because the
                            ' move changes ParentID.
                            ParentAdr = GetParentAdresseFromParentID(SourceTag.KDBaumObject.ParentID)
                            ' ParentID 0 makes the row a root.
                            KDBaumProviderBasis.BaumElementVerschieben(SourceTag.KDBaumObject.BaumID, 0) ' ParentID=0 heisst RootNode
                            LetzteSuchAuswahlUndZusätzlicheAdresseAnzeigen(New Adresse(SourceTag.KDBaumObject.ObjektID, AdrGruppe.Kunde), ParentAdr, SourceTag.KDBaumObject.BaumID)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the detail form when the selection changes by keyboard; mouse selections are handled
    ''' in NodeMouseClick, so a click does not show the form twice.
    ''' </summary>
    Private Sub _Baum_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles _Baum.AfterSelect
        If Not e.Node Is Nothing Then
            If e.Action = TreeViewAction.ByKeyboard Then
                If Not e.Node.Tag Is Nothing AndAlso TypeOf (e.Node.Tag) Is KDBaumTag Then
                    ShowDetailForm(CType(e.Node.Tag, KDBaumTag))
                    ' Focus goes back to the tree so that arrow keys keep working after the detail
                    ' form has been filled.
                    If Not _Baum Is Nothing Then
                        _Baum.Focus()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' A left click shows the node's detail form; on an "Adressen" group node it also loads the
    ''' missing sub-addresses.
    ''' </summary>
    Private Sub _Baum_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles _Baum.NodeMouseClick
        If Not e.Node Is Nothing Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Not e.Node.Tag Is Nothing AndAlso TypeOf (e.Node.Tag) Is KDBaumTag Then
                    ShowDetailForm(CType(e.Node.Tag, KDBaumTag))
                    Dim BaumTag As KDBaumTag = TryCast(e.Node.Tag, KDBaumTag)
                    ' Clicking a group completes it; AdressenNachladen skips this when more than
                    ' one child is already loaded.
                    If Not BaumTag Is Nothing AndAlso BaumTag.ElementTyp = KDBaumElementOption.Adressen Then
                        AdressenNachladen(e.Node)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Processes are loaded only on double-click, because a process list can be long.
    ''' </summary>
    Private Sub _Baum_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles _Baum.NodeMouseDoubleClick
        If Not e.Node Is Nothing Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If Not e.Node.Tag Is Nothing AndAlso TypeOf (e.Node.Tag) Is KDBaumTag Then
                    Dim BaumTag As KDBaumTag = TryCast(e.Node.Tag, KDBaumTag)
                    If Not BaumTag Is Nothing AndAlso BaumTag.ElementTyp = KDBaumElementOption.Vorgänge Then
                        VorgängeNachladen(e.Node)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Completes a lazily filled "Adressen (n)..." group. The parent element is taken from the
    ''' group's parent node, all sub-address rows are added except the one already shown, then the
    ''' dots are removed and the node expanded.
    ''' </summary>
    Private Sub AdressenNachladen(ByVal AdressenNode As TreeNode)
        Dim ParentBaumElement As KDBaum
        If AdressenNode Is Nothing Then Return
        _MainForm.Cursor = Cursors.WaitCursor
        Dim BaumTag As KDBaumTag
        BaumTag = TryCast(AdressenNode.Tag, KDBaumTag)
        If Not BaumTag Is Nothing Then
            ' At most one child means the group still has only the single address added during the
            ' search build; fully built groups have three or more children and are left alone.
            If AdressenNode.Nodes.Count <= 1 Then
                ' Adressen Node soll geöffnet werden
                ParentBaumElement = GetParentNodeBaumElement(AdressenNode)
                ' A group directly under the root collection has no parent node, so nothing is
                ' loaded and a debug message is written.
                If Not ParentBaumElement Is Nothing Then
                    BaumAddAdrElements(BaumTag.BaumAdresse, BaumTag.Anlage, AdressenNode, ParentBaumElement)
                    ' Removing "..." marks the group as complete.
                    _Baum.Invoke(CType(AddressOf BaumNodeSetText, DelBaumNodeSetText), AdressenNode, AdressenNode.Text.Replace("...", ""))
                    _Baum.Invoke(CType(AddressOf ExpandNode, DelTreeViewExpandNode), AdressenNode)
                Else
                    Debug.Print("KDBaumProvider._Baum_NodeMouseClick: ParentNode konnte nicht zugeordnet werden")
                End If
            End If
        End If
        _MainForm.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Fills a "Vorgänge (n)..." node on first opening. Because it acts only while the node has no
    ''' children, it runs once per node and build.
    ''' </summary>
    Private Sub VorgängeNachladen(ByVal VorgängeNode As TreeNode)
        Dim ParentBaumElement As KDBaum
        If VorgängeNode Is Nothing Then Return
        _MainForm.Cursor = Cursors.WaitCursor
        Dim BaumTag As KDBaumTag
        BaumTag = TryCast(VorgängeNode.Tag, KDBaumTag)
        If Not BaumTag Is Nothing Then
            ' Processes already loaded are not read again.
            If VorgängeNode.Nodes.Count <= 0 Then
                ' Vorgänge Node soll geöffnet werden
                ParentBaumElement = GetParentNodeBaumElement(VorgängeNode)
                If Not ParentBaumElement Is Nothing Then
                    ' The parent row only confirms the node belongs to a tree element; the rows
                    ' themselves are filtered by the tag's equipment item or address.
                    BaumAddVorgElements(BaumTag.BaumAdresse, BaumTag.Anlage, VorgängeNode, ParentBaumElement)
                    _Baum.Invoke(CType(AddressOf BaumNodeSetText, DelBaumNodeSetText), VorgängeNode, VorgängeNode.Text.Replace("...", ""))
                    _Baum.Invoke(CType(AddressOf ExpandNode, DelTreeViewExpandNode), VorgängeNode)
                Else
                    Debug.Print("KDBaumProvider._Baum_NodeMouseClick: ParentNode konnte nicht zugeordnet werden")
                End If
            End If
        End If
        _MainForm.Cursor = Cursors.Default
    End Sub

    ' DetailBlaettern
    Private Sub ShowDetailFormAdresse(ByVal BaumAdr As KDBaumAdresse)
        ' Shows the address detail for a list entry without a tree node, using a tag that has no
        ' KD_Baum row.
        If BaumAdr Is Nothing Then Return
        ' The tag uses the "Haus" image name whatever the Parkhaus preset says; the detail form
        ' reads only address and type.
        Dim KDTag As New KDBaumTag(BaumAdr, "Haus", KDBaumElementOption.Adresse)
        ShowDetailForm(KDTag)
    End Sub
    ''' <summary>
    ''' Puts the detail form for the tag's element type into the main form's holder and fills it. A
    ''' form of the same type already in the holder is reused; any other type is replaced by a new
    ''' instance. Tag types without a case only update _SelAdresse.
    ''' </summary>
    Private Sub ShowDetailForm(ByVal BaumTag As KDBaumTag)
        ' evlt. Particle Aufsplitten
        If BaumTag Is Nothing Then Return
        ' Without a holder there is nowhere to show details, and _SelAdresse stays unchanged.
        If _MainForm.DetailFormHolder Is Nothing Then Return
        ' Set before the type switch, so even group and notice nodes update the selected address.
        _SelAdresse = BaumTag.BaumAdresse
        ' Every case follows the same pattern: reuse the holder's form if it has the right type,
        ' otherwise create and install one, then show the tag's data.
        Select Case BaumTag.ElementTyp
            Case KDBaumElementOption.Adresse
                Dim DetailAdresse As KDDetailAdresse
                ' Reusing the form avoids rebuilding it when the user steps through nodes of one
                ' type.
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailAdresse Then
                    DetailAdresse = CType(_MainForm.DetailFormHolder.SubForm, KDDetailAdresse)
                Else
                    DetailAdresse = New KDDetailAdresse(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailAdresse
                End If
                DetailAdresse.ShowAdresse(BaumTag.BaumAdresse)
            Case KDBaumElementOption.Anlage
                Dim DetailAnlage As KDDetailAnlage
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailAnlage Then
                    DetailAnlage = CType(_MainForm.DetailFormHolder.SubForm, KDDetailAnlage)
                Else
                    DetailAnlage = New KDDetailAnlage(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailAnlage
                End If
                DetailAnlage.ShowAnlage(BaumTag.Anlage)
            Case KDBaumElementOption.Vorgänge
                Dim DetailVorgänge As KDDetailVorgänge
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailVorgänge Then
                    DetailVorgänge = CType(_MainForm.DetailFormHolder.SubForm, KDDetailVorgänge)
                Else
                    DetailVorgänge = New KDDetailVorgänge(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailVorgänge
                End If
                ' A process group under equipment lists that item's processes; otherwise the
                ' address's processes are listed.
                If BaumTag.Anlage Is Nothing Then
                    DetailVorgänge.ShowVorgänge(BaumTag.BaumAdresse)
                Else
                    DetailVorgänge.ShowVorgänge(BaumTag.Anlage)
                End If
            Case KDBaumElementOption.EinsätzeZeiten
                Dim DetailEinsätzeZeiten As KDDetailZeiten
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailZeiten Then
                    DetailEinsätzeZeiten = CType(_MainForm.DetailFormHolder.SubForm, KDDetailZeiten)
                Else
                    DetailEinsätzeZeiten = New KDDetailZeiten(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailEinsätzeZeiten
                End If
                ' Without an equipment item the form is installed but nothing is loaded into it.
                If Not BaumTag.Anlage Is Nothing Then
                    DetailEinsätzeZeiten.ShowZeiten(BaumTag.Anlage, BaumTag.BaumAdresse)
                End If
            Case KDBaumElementOption.Messwerte
                Dim DetailMesswerte As KDDetailMesswerte
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailMesswerte Then
                    DetailMesswerte = CType(_MainForm.DetailFormHolder.SubForm, KDDetailMesswerte)
                Else
                    DetailMesswerte = New KDDetailMesswerte(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailMesswerte
                End If
                ' The row-based forms below load from the tag's KD_Baum row; without it the form
                ' stays empty.
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailMesswerte.ShowMesswerte(BaumTag.KDBaumObject)
                End If
            Case KDBaumElementOption.Fälligkeiten
                Dim DetailFälligkeiten As KDDetailFälligkeiten
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailFälligkeiten Then
                    DetailFälligkeiten = CType(_MainForm.DetailFormHolder.SubForm, KDDetailFälligkeiten)
                Else
                    DetailFälligkeiten = New KDDetailFälligkeiten(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailFälligkeiten
                End If
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailFälligkeiten.ShowFälligkeiten(BaumTag.KDBaumObject)
                End If
            Case KDBaumElementOption.Hyperlinks
                Dim DetailHyperlinks As KDDetailHyperlinks
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailHyperlinks Then
                    DetailHyperlinks = CType(_MainForm.DetailFormHolder.SubForm, KDDetailHyperlinks)
                Else
                    DetailHyperlinks = New KDDetailHyperlinks(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailHyperlinks
                End If
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailHyperlinks.ShowHyperlinks(BaumTag.KDBaumObject)
                End If
            Case KDBaumElementOption.Vertrag
                Dim DetailVertrag As KDDetailVertrag
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailVertrag Then
                    DetailVertrag = CType(_MainForm.DetailFormHolder.SubForm, KDDetailVertrag)
                Else
                    DetailVertrag = New KDDetailVertrag(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailVertrag
                End If
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailVertrag.ShowVertrag(BaumTag.KDBaumObject)
                End If
            Case KDBaumElementOption.Checkliste
                Dim DetailChecklisten As KDDetailChecklisten
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailChecklisten Then
                    DetailChecklisten = CType(_MainForm.DetailFormHolder.SubForm, KDDetailChecklisten)
                Else
                    DetailChecklisten = New KDDetailChecklisten(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailChecklisten
                End If
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailChecklisten.ShowCheckliste(BaumTag.KDBaumObject)
                End If
            Case KDBaumElementOption.IndividuelleCheckliste
                Dim DetailIndividChecklisten As KDDetailIndividChecklisten
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailIndividChecklisten Then
                    DetailIndividChecklisten = CType(_MainForm.DetailFormHolder.SubForm, KDDetailIndividChecklisten)
                Else
                    DetailIndividChecklisten = New KDDetailIndividChecklisten(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailIndividChecklisten
                End If
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailIndividChecklisten.ShowCheckliste(BaumTag.KDBaumObject)
                End If

            Case KDBaumElementOption.Positionen
                Dim DetailPositionen As KDDetailPositionen
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailPositionen Then
                    DetailPositionen = CType(_MainForm.DetailFormHolder.SubForm, KDDetailPositionen)
                Else
                    DetailPositionen = New KDDetailPositionen(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailPositionen
                End If
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailPositionen.ShowPositionen(BaumTag.KDBaumObject)
                End If
            Case KDBaumElementOption.Dokumente
                Dim DetailBilder As KDDetailBilder
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailBilder Then
                    DetailBilder = CType(_MainForm.DetailFormHolder.SubForm, KDDetailBilder)
                Else
                    DetailBilder = New KDDetailBilder(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailBilder
                End If
                If Not BaumTag.KDBaumObject Is Nothing Then
                    DetailBilder.ShowBilder(BaumTag.KDBaumObject)
                End If
            Case KDBaumElementOption.Vorgang
                Dim DetailVorgang As KDDetailVorgang
                If Not _MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf _MainForm.DetailFormHolder.SubForm Is KDDetailVorgang Then
                    DetailVorgang = CType(_MainForm.DetailFormHolder.SubForm, KDDetailVorgang)
                Else
                    DetailVorgang = New KDDetailVorgang(_MainForm, Me)
                    _MainForm.DetailFormHolder.SubForm = DetailVorgang
                End If
                ' The single process travels in the tag's key slot, as set by BaumAddVorgang.
                If Not BaumTag.KDBaumKey Is Nothing AndAlso TypeOf (BaumTag.KDBaumKey) Is KDBaumVorgang Then
                    DetailVorgang.ShowVorgang(CType(BaumTag.KDBaumKey, KDBaumVorgang))
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Saves the detail form in the holder if it implements IKDDetailForm. Print and order actions
    ''' call it first, so unsaved edits are included in their output.
    ''' </summary>
    Private Sub DetailFormSpeichern()
        If _MainForm.DetailFormHolder Is Nothing OrElse _MainForm.DetailFormHolder.SubForm Is Nothing Then Return
        Dim DetailForm As IKDDetailForm
        DetailForm = TryCast(_MainForm.DetailFormHolder.SubForm, IKDDetailForm)
        If Not DetailForm Is Nothing Then
            DetailForm.Speichern()
        End If
    End Sub

#End Region

#Region "PopUp"

    ''' <summary>
    ''' Public entry point for building the menu for the currently selected node, for example from a
    ''' toolbar.
    ''' </summary>
    Public Sub CreatePopUpMenueBaum() Implements IKDBaumProvider.CreatePopUpMenueBaum
        Dim BaumTag As KDBaumTag = Nothing
        If Not _Baum.SelectedNode Is Nothing Then
            BaumTag = TryCast(_Baum.SelectedNode.Tag, KDBaumTag)
        End If
        CreatePopUpMenueBaum(BaumTag)
    End Sub
    ''' <summary>
    ''' Builds the context menu for a node tag. Elements with a tree row get an Add submenu, items
    ''' specific to their type, and delete, copy and paste entries. Every item carries the row's
    ''' BaumID as its tag for the click handlers, and the settings item is always appended last.
    ''' </summary>
    Private Sub CreatePopUpMenueBaum(ByVal BaumTag As KDBaumTag)
        Dim BaumID As Integer
        Dim Text As String
        Dim ShowDel As Boolean
        Dim MIHinzufügen As PopUpMenuItem
        _MainForm.Cursor = Cursors.WaitCursor
        ' The menu is attached to the tree so that it opens there.
        Dim PopUp As New PopUp(_Baum)
        If Not BaumTag Is Nothing Then
            ' Group nodes, processes and notices have no tree row, so BaumID stays 0 and they get
            ' no Add submenu.
            If Not BaumTag.KDBaumObject Is Nothing Then
                BaumID = BaumTag.KDBaumObject.BaumID
                ' Each Add item's text must match a Case in popUp_Hinzufügen_Click, which
                ' dispatches on the text.
                MIHinzufügen = New PopUpMenuItem("Hinzufügen", "Plus", BearbeitenStatus)
                MIHinzufügen.AddItem(KDBaumElementOption.Adresse.ToString, CStr(IIf(_IsParkhaus, "Parkhaus", "Haus")), AddressOf popUp_Hinzufügen_Click, BearbeitenStatus, BaumID)
                MIHinzufügen.AddItem("Adresse neu anlegen", "Leer", AddressOf popUp_Hinzufügen_Click, BearbeitenStatus, BaumID)
                MIHinzufügen.AddItemSeperator()
                MIHinzufügen.AddItem(KDBaumElementOption.Anlage.ToString, "Heizung", AddressOf popUp_Hinzufügen_Click, BearbeitenStatus, BaumID)
                ' Due dates, measurements, positions and hyperlinks may exist only once per
                ' element, so their items are disabled when a child of that type exists.
                MIHinzufügen.AddItem(KDBaumElementOption.Fälligkeiten.ToString, "Kalender", AddressOf popUp_Hinzufügen_Click, Not KDBaumProviderBasis.ExistsChildTyp(BaumID, KDObjectTyp.Fälligkeiten) AndAlso BearbeitenStatus, BaumID)

                MIHinzufügen.AddItem(KDBaumElementOption.Messwerte.ToString, "Leer", AddressOf popUp_Hinzufügen_Click, Not KDBaumProviderBasis.ExistsChildTyp(BaumID, KDObjectTyp.Messwerte) AndAlso BearbeitenStatus, BaumID)

                MIHinzufügen.AddItem(KDBaumElementOption.Vertrag.ToString, "Paragraphen", AddressOf popUp_Hinzufügen_Click, BearbeitenStatus, BaumID)
                MIHinzufügen.AddItem(KDBaumElementOption.Positionen.ToString, "Leer", AddressOf popUp_Hinzufügen_Click, Not KDBaumProviderBasis.ExistsChildTyp(BaumID, KDObjectTyp.Positionen) AndAlso BearbeitenStatus, BaumID)
                MIHinzufügen.AddItem(KDBaumElementOption.Hyperlinks.ToString, "Leer", AddressOf popUp_Hinzufügen_Click, Not KDBaumProviderBasis.ExistsChildTyp(BaumID, KDObjectTyp.Hyperlinks) AndAlso BearbeitenStatus, BaumID)
                MIHinzufügen.AddItem(KDBaumElementOption.Checkliste.ToString, "Klemmbrett", AddressOf popUp_Hinzufügen_Click, BearbeitenStatus, BaumID)
                MIHinzufügen.AddItem(INDIVIDUELLE_CHECKLISTE_TEXT, "Klemmbrett", AddressOf popUp_Hinzufügen_Click, BearbeitenStatus, BaumID)
                MIHinzufügen.AddItem(KDBaumElementOption.Dokumente.ToString, "Dokumente", AddressOf popUp_Hinzufügen_Click, BearbeitenStatus, BaumID)

                PopUp.AddItemMenue(MIHinzufügen)
            End If
            ShowDel = True

            ' Type-specific items; ShowDel decides below whether the delete item is enabled.
            Select Case BaumTag.ElementTyp
                Case KDBaumElementOption.Adresse
                    PopUp.AddItemSeperator()
                    PopUp.AddItem("Adresse anzeigen", "Adressen", AddressOf popUp_AdressenFunktion_Click, True, BaumID)
                    PopUp.AddItem("Karte anzeigen", "Leer", AddressOf popUp_AdressenFunktion_Click, True, BaumID)
                    PopUp.AddItem("Route anzeigen", "Leer", AddressOf popUp_AdressenFunktion_Click, True, BaumID)
                    If Not BaumTag.BaumAdresse Is Nothing Then
                        Dim ShowNachObenVerschieben As Boolean
                        ShowNachObenVerschieben = BearbeitenStatus
                        ' Moving up is offered only for addresses that are not already roots,
                        ' which matches the rule of the root drop.
                        If ShowNachObenVerschieben AndAlso Not BaumTag.KDBaumObject Is Nothing Then
                            ShowNachObenVerschieben = BaumTag.KDBaumObject.ParentID > 0
                        End If
                        PopUp.AddItemSeperator()
                        Text = BaumTag.BaumAdresse.GetStandardBaumText()
                        PopUp.AddItem("Adresse ersetzen", "Leer", AddressOf popUp_AdressenFunktion_Click, BearbeitenStatus, BaumID)
                        PopUp.AddItem("Adresse über '" & Text & "' einfügen", "PlusUntermenu", AddressOf popUp_AdresseÜberEinfügen_Click, BearbeitenStatus, BaumID)
                        PopUp.AddItem("Adresse nach oben verschieben", "PfeilBogen", AddressOf popUp_AdresseNachObenVerschieben_Click, ShowNachObenVerschieben, BaumID)
                        PopUp.AddItem("Weitere Adresse anzeigen", "Leer", AddressOf popUp_WeitereAdresseAnzeigen_Click, True, BaumID)
                        PopUp.AddItem("Stapel erzeugen", "Leer", AddressOf popUp_StapelErzeugen_Click, True, BaumID)
                        PopUp.AddItem("Regieauftrag erstellen", "Regie", AddressOf popUp_RegieauftragErstellen_Click, True, BaumID)
                        PopUp.AddItem("Projektauftrag erstellen", "Projekt", AddressOf popUp_ProjektauftragErstellen_Click, True, BaumID)
                        PopUp.AddItem("Termin erstellen", "Terminplaner", AddressOf popUp_TerminErstellen_Click, True, BaumID)
                    End If
                ' Group nodes cannot be deleted; their only action is loading their contents.
                Case KDBaumElementOption.Adressen
                    PopUp.AddItem("Alle Adressen einlesen", "Refresh", AddressOf popUp_AlleAdressenEinlesen_Click, True, BaumID)
                    ShowDel = False
                Case KDBaumElementOption.Vorgänge
                    PopUp.AddItem("Alle Vorgänge einlesen", "Refresh", AddressOf popUp_AlleVorgängeEinlesen_Click, True, BaumID)
                    ShowDel = False
                ' The print and order submenus pass the equipment row's BaumID;
                ' popUp_RegieauftragErstellen_Click tells the three order kinds apart by item
                ' text.
                Case KDBaumElementOption.Anlage
                    PopUp.AddItemSeperator()
                    Dim AusstattungDruckenDropDownItem As New PopUpMenuItem("Drucken", "Drucken")
                    AusstattungDruckenDropDownItem.AddItem("Ausstattung", "Leer", AddressOf popUp_AusstattungDrucken_Click, True, BaumID)
                    AusstattungDruckenDropDownItem.AddItem("Ausstattung Querformat", "Leer", AddressOf popUp_AusstattungDruckenQuerformat_Click, True, BaumID)
                    PopUp.AddItemMenue(AusstattungDruckenDropDownItem)
                    Dim AusstattungDruckenVorschauDropDownItem As New PopUpMenuItem("Vorschau", "Vorschau")
                    AusstattungDruckenVorschauDropDownItem.AddItem("Ausstattung", "Leer", AddressOf popUp_AusstattungDruckenVorschau_Click, True, BaumID)
                    AusstattungDruckenVorschauDropDownItem.AddItem("Ausstattung Querformat", "Leer", AddressOf popUp_AusstattungDruckenVorschauQuerformat_Click, True, BaumID)
                    PopUp.AddItemMenue(AusstattungDruckenVorschauDropDownItem)
                    PopUp.AddItemSeperator()
                    Dim RegieauftragerstellenDropDownItem As New PopUpMenuItem("Regieauftrag erstellen", "Regie")
                    RegieauftragerstellenDropDownItem.AddItem("Arbeitsauftrag", "Leer", AddressOf popUp_RegieauftragErstellen_Click, True, BaumID)
                    RegieauftragerstellenDropDownItem.AddItem("Wartungsauftrag", "Leer", AddressOf popUp_RegieauftragErstellen_Click, True, BaumID)
                    RegieauftragerstellenDropDownItem.AddItem("Wartungsrechnung", "Leer", AddressOf popUp_RegieauftragErstellen_Click, True, BaumID)
                    PopUp.AddItemMenue(RegieauftragerstellenDropDownItem)
                    PopUp.AddItem("Anlage bearbeiten", "Leer", AddressOf popUp_AnlageBearbeiten_Click, BearbeitenStatus, BaumID)
                    PopUp.AddItem("Einsätze/Zeiten", "Leer", AddressOf popUp_EinsätzeZeiten_Click, True, BaumID)
                Case KDBaumElementOption.Messwerte
                    PopUp.AddItemSeperator()
                    PopUp.AddItem("Messwerte Drucken", "Drucken", AddressOf popUp_MesswerteDrucken_Click, True, BaumID)
                Case KDBaumElementOption.Vertrag
                    PopUp.AddItemSeperator()
                    PopUp.AddItem("Vertrag Drucken", "Drucken", AddressOf popUp_VertragDrucken_Click, True, BaumID)
                    PopUp.AddItem("Vertrag Vorschau", "Vorschau", AddressOf popUp_VertragVorschau_Click, True, BaumID)
                Case KDBaumElementOption.Checkliste
                    PopUp.AddItemSeperator()
                    PopUp.AddItem("Checkliste Drucken", "Drucken", AddressOf popUp_ChecklisteDrucken_Click, True, BaumID)
                    PopUp.AddItem("Checkliste Vorschau", "Vorschau", AddressOf popUp_ChecklisteVorschau_Click, True, BaumID)
                Case KDBaumElementOption.IndividuelleCheckliste
                    PopUp.AddItemSeperator()
                    PopUp.AddItem("Individuelle Checkliste Drucken", "Drucken", AddressOf popUp_IndividChecklisteDrucken_Click, True, BaumID)
                    PopUp.AddItem("Individuelle Checkliste Vorschau", "Vorschau", AddressOf popUp_IndividChecklisteVorschau_Click, True, BaumID)
                ' These two types have no type-specific items and cannot be deleted from the menu.
                Case KDBaumElementOption.Anlagen, KDBaumElementOption.EinsätzeZeiten
                    ShowDel = False
                Case KDBaumElementOption.Fälligkeiten

                Case KDBaumElementOption.Positionen

                Case KDBaumElementOption.Hyperlinks

                Case KDBaumElementOption.Dokumente

            End Select
            ' Delete, copy and paste need a tree row and a selected node whose text names the
            ' element.
            If Not BaumTag.KDBaumObject Is Nothing AndAlso Not _Baum.SelectedNode Is Nothing Then
                ' "&" marks a mnemonic in menu texts, so it is doubled to show node texts
                ' literally.
                Text = UtilString.NZ(_Baum.SelectedNode.Text).Replace("&", "&&")
                If PopUp.ContextMenuStrip.Items.Count > 0 Then PopUp.AddItemSeperator()
                PopUp.AddItem("'" & Text & "' löschen", "Minus", AddressOf popUp_BaumElementLöschen_Click, ShowDel AndAlso BearbeitenStatus, BaumID)

                Dim ShowKopieren As Boolean
                ShowKopieren = False
                ' Copy is offered only for non-address elements and is enabled only when no
                ' address sits anywhere below, matching the check on paste.
                If BaumTag.ElementTyp <> KDBaumElementOption.Adresse Then
                    Dim BaumID1 As Integer
                    BaumID1 = KDBaumProviderBasis.GetChildBaumID(BaumID, KDObjectTyp.Adresse)
                    If BaumID1 <= 0 Then ShowKopieren = True
                End If
                ' This item's tag is the display text rather than a BaumID; the copy handler
                ' stores it for the paste label.
                If BaumTag.ElementTyp <> KDBaumElementOption.Adresse Then PopUp.AddItem("'" & Text & "' kopieren", "Leer", AddressOf popUp_BaumElementKopieren_Click, ShowKopieren AndAlso BearbeitenStatus, Text)
                ' Paste is disabled when the target lies below the copied element.
                If Not CurrentKDBaumClipboard Is Nothing Then
                    Dim ShowEinfügen As Boolean = False
                    ShowEinfügen = Not KDBaumProviderBasis.IsChildID(CurrentKDBaumClipboard.BaumID, BaumID)
                    PopUp.AddItem("'" & CurrentKDBaumClipboard.ElementText & "' einfügen", "Einfuegen", AddressOf popUp_BaumElementEinfügen_Click, ShowEinfügen AndAlso BearbeitenStatus, BaumID)
                End If
            End If
        End If
        CreatePopUpMenue(PopUp)
        _MainForm.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens a menu for any control that contains only the settings item.
    ''' </summary>
    Public Sub CreatePopUpMenue(ByVal nContainer As Control)
        Dim PopUp As New PopUp(nContainer)
        CreatePopUpMenue(PopUp)
    End Sub
    ''' <summary>
    ''' Appends "Einstellungen" with a separator, but only when other items exist, then shows the
    ''' menu.
    ''' </summary>
    Public Sub CreatePopUpMenue(ByVal nPopUp As PopUp)
        If nPopUp.ContextMenuStrip.Items.Count > 0 Then nPopUp.AddItemSeperator()
        nPopUp.AddItem("Einstellungen", "Einstellungen", AddressOf popUp_Einstellungen_Click)
        nPopUp.Show()
    End Sub

    ''' <summary>
    ''' Shows an address in a single reused address window. A new one is opened only when none
    ''' exists or the last one is hidden; otherwise the window is refilled, activated and restored
    ''' from minimized.
    ''' </summary>
    Public Sub AdresseAnzeigen(ByVal nAdr As Adresse)
        If nAdr Is Nothing Then Return
        If _CurrentAnzeigeAdressForm Is Nothing OrElse _CurrentAnzeigeAdressForm.Visible = False Then
            _CurrentAnzeigeAdressForm = AdresseAnzeigenNeuÖffnen(nAdr.Nummer, nAdr.Gruppe)
        Else
            _CurrentAnzeigeAdressForm.ShowAdresse(nAdr.Nummer, nAdr.Gruppe)
            _CurrentAnzeigeAdressForm.Activate()
            ' A minimized window returns to the state it had before being minimized.
            If _CurrentAnzeigeAdressForm.WindowState = FormWindowState.Minimized Then
                _CurrentAnzeigeAdressForm.WindowState = _CurrentAnzeigeAdressForm.EvrovanFormLastWindowState
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves pending detail edits, then prints or previews the equipment sheet in the chosen paper
    ''' orientation.
    ''' </summary>
    Private Sub AusstattungDrucken(ByVal BaumID As Integer, ByVal Vorschau As Boolean, ByVal DruckFormat As KDDruckProvider.DruckPapierFormatOption)
        DetailFormSpeichern()
        Dim DruckProi As New KDDruckProvider()
        DruckProi.Drucken_Ausstattung(BaumID, Vorschau, DruckFormat)
    End Sub
    Private Sub VertragDrucken(ByVal BaumID As Integer, ByVal Vorschau As Boolean)
        DetailFormSpeichern()
        Dim DruckProi As New KDDruckProvider()
        DruckProi.Drucken_Vertrag(BaumID, Vorschau)
    End Sub
    Private Sub ChecklisteDrucken(ByVal BaumID As Integer, ByVal Vorschau As Boolean)
        DetailFormSpeichern()
        Dim DruckProi As New KDDruckProvider()
        DruckProi.Drucken_CheckListe(BaumID, Vorschau)
    End Sub
    Private Sub IndividChecklisteDrucken(ByVal BaumID As Integer, ByVal Vorschau As Boolean)
        DetailFormSpeichern()
        Dim DruckProi As New KDDruckProvider()
        DruckProi.Drucken_IndividCheckListe(BaumID, Vorschau)
    End Sub
    ''' <summary>
    ''' Tag of the selected node, or Nothing when no node is selected or the tag is not a KDBaumTag.
    ''' </summary>
    Private Function GetSelectedNodeTag() As KDBaumTag
        If _Baum.SelectedNode Is Nothing Then Return Nothing
        Return TryCast(_Baum.SelectedNode.Tag, KDBaumTag)
    End Function
    ''' <summary>
    ''' Reads the BaumID stored in a menu item's tag. It returns -1 for senders that are not menu
    ''' items and for tags that give 0 or less, for example items built for nodes without a tree
    ''' row.
    ''' </summary>
    Private Function GetBaumID(ByVal nMenüItem As Object) As Integer
        Dim BaumIDMenuItem As ToolStripMenuItem
        BaumIDMenuItem = TryCast(nMenüItem, ToolStripMenuItem)
        If BaumIDMenuItem Is Nothing Then Return -1
        Dim BaumID As Integer
        BaumID = UtilInt.NZ(BaumIDMenuItem.Tag)
        If BaumID <= 0 Then Return -1
        Return BaumID
    End Function

#End Region


    ''' <summary>
    ''' Registers every .Ico file of the macro icon folder in the tree's image list under
    ''' KDMAKRO_IMAGE_KEY plus the file name, so equipment nodes can show their macro's icon.
    ''' </summary>
    Private Sub LoadAnlagenPictures()
        If _Baum.ImageList Is Nothing Then Return
        Dim MakroIconDir As String
        MakroIconDir = KDMakroKopfProvider.GetMakroIconsDir
        ' A missing folder is normal and leaves only the default images.
        If Not System.IO.Directory.Exists(MakroIconDir) Then Return
        Dim IconFiles As String()
        IconFiles = System.IO.Directory.GetFiles(MakroIconDir, "*.Ico", System.IO.SearchOption.TopDirectoryOnly)
        If IconFiles Is Nothing Then Return
        Dim DefaultKDImage2013 As Bitmap
        For Each IconFile As String In IconFiles
            ' Each file is loaded as a Bitmap and converted through an icon handle, because the
            ' image list is filled through BaumAddImage, which takes an Icon.
            DefaultKDImage2013 = CType(System.Drawing.Image.FromFile(IconFile), Bitmap)
            If Not DefaultKDImage2013 Is Nothing Then
                ' Added through Invoke, so the image list is changed on the tree's UI thread.
                _Baum.Invoke(CType(AddressOf BaumAddImage, DelBaumAddImage), KDMAKRO_IMAGE_KEY & "_" & UtilDienst.GetFileName(IconFile), Icon.FromHandle(DefaultKDImage2013.GetHicon))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads all presets that shape the tree: search fields, font, text and notice options, sort
    ''' orders, macro icons, fuzzy-search flag, Parkhaus images, the start date for times, and edit
    ''' rights. It is called from Init and after the options dialog, and changes show from the next
    ''' build on.
    ''' </summary>
    Public Sub LoadVorgabewerte() Implements IKDBaumProvider.LoadVorgabewerte
        KDBaumProviderBasis.CheckKundendienstFontSizes()
        _SuchFelderOption = CType(RegistryInt.GetSetting(RegistrySection.Formularposition, "Suche_FelderOption", 0), AdrSuchFelderOption)
        _KDBaumFont = AdrGlobaleVorgaben.GetVorgabeAdressBaumFontDefaultValue()
        ' Font name, size and style each fall back to the global address-tree font when the
        ' registry has no value.
        _KDBaumFont = New Font(RegistryStr.GetSetting(RegistrySection.Baum, "KDBaumSchriftName", _KDBaumFont.Name), CSng(RegistryDouble.GetSetting(RegistrySection.Baum, "KDBaumSchriftSize", _KDBaumFont.Size)), CType(RegistryInt.GetSetting(RegistrySection.Baum, "KDBaumSchriftStyle", _KDBaumFont.Style), FontStyle), GraphicsUnit.Point)

        _KDBaumTextAktiv = VorgabeBool.GetVorgabewert("KD_AdressbaumIndividText", False)
        _KDBaumFälligMeldungAktiv = VorgabeBool.GetVorgabewert("KDFälligkeitenMelden", False)
        _KDBaumAdrSortierung = VorgabeStr.GetVorgabewert("KDBaumAdrSortierung", "Nummer")
        ' The sort preset is spliced into SQL as a column name, so anything other than a single
        ' word, or a missing value, is replaced by "Nummer".
        If _KDBaumAdrSortierung Is Nothing OrElse Not System.Text.RegularExpressions.Regex.IsMatch(_KDBaumAdrSortierung, "^\w+$") Then _KDBaumAdrSortierung = "Nummer"
        _KDBaumAnlageSortierung = CType(VorgabeInt.GetVorgabewert("KDBaumAnlageSortierung", 0), KdBaumAnlagenSortierOption)
        _KDMakrosKopfCollection = KDMakroKopfProvider.GetMakrosKopfCollection()

        ' Main forms that implement IKDMain get the fuzzy-search flag, so their search option
        ' shows the stored value.
        Dim KDMain As IKDMain = TryCast(_MainForm, IKDMain)
        If Not KDMain Is Nothing Then
            KDMain.UngenaueSuche = RegistryBool.GetSetting(RegistrySection.Baum, "BaumUngenaueSuche", True)
        End If
        _IsParkhaus = VorgabeBool.GetVorgabewert("isParkhaus", False)

        ' An unset or unreadable preset falls back to the code's default date literal.
        _KDZeitenAbDatum = UtilDate.NZ(Vorgabe.GetVorgabewert("KD_EinsätzeZeitenAbDatum", #1/1/1900#), #1/1/1900#)

        ' Without the customer-service access right editing is switched off. It is not switched
        ' back on here when the right exists, so the current status is kept.
        _ZugriffsrechtKundendienstBearbeiten = ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Zusatzmodul_Kundendienst)
        If Not _ZugriffsrechtKundendienstBearbeiten Then
            _BearbeitenStatus = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the customer-service options and reloads the presets afterwards, so changes apply to
    ''' the next tree build.
    ''' </summary>
    Public Sub OpenEinstellungenKundendienst() Implements IKDBaumProvider.OpenEinstellungenKundendienst
        ProgramOptionsAufruf.OpenProgramOptions(VorgabeParentNode.Kundendienst.ToString(), "Vorgaben", Nothing, Nothing, True, Nothing, ProgramOptionsNavBaum.Evrovan)
        LoadVorgabewerte()
    End Sub

    ''' <summary>
    ''' Setting the WithEvents fields to Nothing also detaches this provider's tree, form and worker
    ''' event handlers.
    ''' </summary>
    Public Sub Dispose() Implements IKDBaumProvider.Dispose
        _MainForm = Nothing
        _Baum = Nothing
        _BackgroundWorkerBaum = Nothing
    End Sub

    Protected Sub popUp_Einstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        OpenEinstellungenKundendienst()
    End Sub

    ''' <summary>
    ''' Creates a child element under the row whose BaumID is in the menu item's tag. The clicked
    ''' item's text selects what to create; for contracts, positions, checklists and documents a
    ''' data record is created first and the new tree row points at it. The last list is then
    ''' replayed with the new row selected.
    ''' </summary>
    Protected Sub popUp_Hinzufügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim NewBaumID As Integer
        Dim MenuItem As ToolStripMenuItem
        Dim ParentBaumID As Integer
        MenuItem = TryCast(sender, ToolStripMenuItem)
        If MenuItem Is Nothing Then Return
        ' A tag giving 0 or less means the menu was built without a tree row, so nothing is added.
        ParentBaumID = UtilInt.NZ(MenuItem.Tag)
        If ParentBaumID <= 0 Then Return
        Select Case MenuItem.Text
            Case KDBaumElementOption.Adresse.ToString
                Dim Adr As Adresse
                Adr = Adresse.Suchen(AdrGruppe.Kunde)
                If Not Adr Is Nothing Then
                    ' An address that already has customer-service data is refused, so each
                    ' address appears at most once in the tree.
                    If Adr.ExistsKundendienst Then
                        MsgBox("Die Adresse ist schon im Baum vorhanden.", MsgBoxStyle.Exclamation, "Adresse hinzufügen")
                        Return
                    End If
                    NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Adresse, Adr.Nummer)
                End If
            Case "Adresse neu anlegen"
                ' Only a dialog closed with OK and a chosen address adds a row.
                Dim FormAnlegen As New AdrAnlegenKlein(AdrGruppe.Kunde)
                If FormAnlegen.ShowDialog <> Windows.Forms.DialogResult.OK Then
                    ' nichts machen
                Else
                    If Not FormAnlegen.AuswahlAdresse Is Nothing Then
                        NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Adresse, FormAnlegen.AuswahlAdresse.Nummer)
                    End If
                End If
            Case KDBaumElementOption.Anlage.ToString
                ' Equipment needs a macro from the dialog; name and macro are copied into the new
                ' item before it is created.
                Dim AnlageAnl As New KDAnlageAnlegen()
                AnlageAnl.ShowDialog()
                If AnlageAnl.DialogResult = Windows.Forms.DialogResult.OK Then
                    If Not AnlageAnl.AuswahlKDMakro Is Nothing Then
                        Dim Anlage As New KDAnlage()
                        Anlage.MakroID = AnlageAnl.AuswahlKDMakro.MakroID
                        Anlage.Bezeichnung = AnlageAnl.AuswahlKDMakro.Bezeichnung
                        ' Creation returning 0 or less stops before any tree row is added.
                        If Anlage.Anlegen <= 0 Then
                            Return
                        End If
                        ' The macro's equipment lines are created for the new item before it is
                        ' linked into the tree.
                        KDAusstattungProvider.AusstattungsZeilenNeuAnlegen(Anlage.MakroID, Anlage.AnlageID)
                        NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Beschreibung, Anlage.AnlageID)
                    End If
                End If
            Case KDBaumElementOption.Fälligkeiten.ToString
                ' Checked again because the menu may be stale, keeping these types unique per
                ' element.
                If KDBaumProviderBasis.ExistsChildTyp(ParentBaumID, KDObjectTyp.Fälligkeiten) Then Return
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Fälligkeiten)
            Case KDBaumElementOption.Messwerte.ToString
                If KDBaumProviderBasis.ExistsChildTyp(ParentBaumID, KDObjectTyp.Messwerte) Then Return
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Messwerte)
            Case KDBaumElementOption.Vertrag.ToString
                Dim Vertrag As New KDVertrag()
                ' The tree row stores the new contract's ID as ObjektID, which BaumAddVertrag
                ' later reads to find the name.
                If Vertrag.Anlegen <= 0 Then
                    Return
                End If
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Vertrag, Vertrag.VertragsID)
            Case KDBaumElementOption.Positionen.ToString
                If KDBaumProviderBasis.ExistsChildTyp(ParentBaumID, KDObjectTyp.Positionen) Then Return
                Dim KDPosKopf As New KDPositionsKopf()
                If KDPosKopf.Anlegen <= 0 Then Return
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Positionen, KDPosKopf.PositionsKopfID)
            Case KDBaumElementOption.Hyperlinks.ToString
                If KDBaumProviderBasis.ExistsChildTyp(ParentBaumID, KDObjectTyp.Hyperlinks) Then Return
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Hyperlinks)
            Case KDBaumElementOption.Checkliste.ToString
                Dim KDChecklistenKopf As New KDChecklisteKopf()
                If KDChecklistenKopf.Anlegen <= 0 Then ' Leere CheckListe
                    Return
                End If
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Checkliste, KDChecklistenKopf.CheckListenID)
            Case INDIVIDUELLE_CHECKLISTE_TEXT
                Dim KDIndiChecklistenKopf As New KDIndiChecklisteKopf()
                If KDIndiChecklistenKopf.Anlegen <= 0 Then ' Leere CheckListe
                    Return
                End If
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.IndividuelleCheckliste, KDIndiChecklistenKopf.CheckListenID)

            ' Documents get a new empty picture path; its ID is stored as ObjektID and later used
            ' for counting documents.
            Case KDBaumElementOption.Dokumente.ToString
                Dim NewPathID As Integer
                NewPathID = KDBilderProvider.BilderPfadAnlegen() ' Leerer Pfad
                If NewPathID <= 0 Then Return
                NewBaumID = KDBaumProviderBasis.AddChild(ParentBaumID, KDObjectTyp.Bilder, NewPathID)
        End Select
        ' If nothing was added, NewBaumID is 0, so the replay selects no element and the tree is
        ' only refreshed.
        LetzteSuchAuswahlAnzeigen(NewBaumID)
    End Sub

    ''' <summary>
    ''' Address actions for the selected address row: replace the address, show it, or show its map
    ''' or route. The row's address is looked up from the BaumID in the item tag, and the item text
    ''' chooses the action.
    ''' </summary>
    Protected Sub popUp_AdressenFunktion_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim MenuItem As ToolStripMenuItem
        Dim DestBaumID As Integer
        MenuItem = TryCast(sender, ToolStripMenuItem)
        If MenuItem Is Nothing Then Return
        DestBaumID = UtilInt.NZ(MenuItem.Tag)
        If DestBaumID <= 0 Then Return
        Dim Adresse As Adresse
        ' Rows whose address cannot be found end here without any action.
        Adresse = KDBaumProviderBasis.GetAdresseFromBaumID(DestBaumID)
        If Adresse Is Nothing Then Return

        Select Case MenuItem.Text
            ' Replacing rewrites only ObjektID of the existing row, so every child element stays
            ' and is now attached to the new address.
            Case "Adresse ersetzen"
                Dim NewBaumAdresse As Adresse
                NewBaumAdresse = Adresse.Suchen(AdrGruppe.Kunde)
                If Not NewBaumAdresse Is Nothing Then
                    If NewBaumAdresse.ExistsKundendienst Then
                        MsgBox("Die Adresse ist schon im Baum vorhanden.", MsgBoxStyle.Exclamation, "Adresse ersetzen")
                        Return
                    Else
                        Dim KDBaumIstAdresse As New KDBaum(DestBaumID)
                        KDBaumIstAdresse.Nachlesen()
                        ' The new address must not already have customer-service data, checked
                        ' above, so it does not end up in the tree twice.
                        KDBaumIstAdresse.ObjektID = NewBaumAdresse.Nummer
                        KDBaumIstAdresse.Speichern()
                    End If
                    ShowAdresse(NewBaumAdresse)
                End If

            Case "Adresse anzeigen"
                AdresseAnzeigen(Adresse)
            Case "Karte anzeigen"
                Adresse.KarteAnzeigen()
            Case "Route anzeigen"
                Adresse.RouteAnzeigen()
        End Select

    End Sub

    ''' <summary>
    ''' Inserts a chosen address between the selected address and its parent. For example, with root
    ''' R (row 1) above A (row 5), choosing new address X creates row 9 with ParentID 1 and sets A's
    ''' ParentID to 9, giving R → X → A. If X already has a row, that row is used instead; it is
    ''' moved under A's parent unless it lies above or below A.
    ''' </summary>
    Protected Sub popUp_AdresseÜberEinfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim DestBaumID, NewParentBaumID As Integer
        Dim SourceBaumID As Integer
        DestBaumID = GetBaumID(sender)
        If DestBaumID <= 0 Then Return
        Dim Adresse As Adresse
        Adresse = Adresse.Suchen(AdrGruppe.Kunde)
        If Not Adresse Is Nothing Then
            ' 0 means the chosen address has no tree row yet.
            SourceBaumID = GetBaumIDFromObjectID(KDObjectTyp.Adresse, Adresse.Nummer)
            ' Choosing the selected address itself would make its row its own parent.
            If DestBaumID = SourceBaumID Then
                MsgBox("Sie können die Selbe Adresse nicht über sich selbst einfügen!", MsgBoxStyle.Exclamation, "Adresse über einfügen")
                Return
            End If

            Dim NewParentID As Integer
            ' The parent of the selected row becomes the parent of the inserted address; 0 when
            ' the selected row is a root.
            NewParentID = GetParentIDFromBaumID(DestBaumID)
            Dim KdBaumNeu As KDBaum

            ' A new row placed at the selected row's old position.
            If SourceBaumID = 0 Then
                KdBaumNeu = New KDBaum()
                KdBaumNeu.Typ = KDObjectTyp.Adresse
                KdBaumNeu.ObjektID = Adresse.Nummer
                KdBaumNeu.ParentID = NewParentID
                If KdBaumNeu.Anlegen <= 0 Then Return
                NewParentBaumID = KdBaumNeu.BaumID
            Else
                ' An existing row is reused, so its own children stay with it.
                NewParentBaumID = SourceBaumID
                ' When the selected row is a root, the existing row stays where it is and the
                ' selected row is simply hung under it.
                If NewParentID > 0 Then ' Source Element ist nicht der Auswahl Node
                    If Not ExistsAdresseOberhalbOderUnterhalb(DestBaumID, SourceBaumID) Then ' ExistsAdresseOberhalbOderUnterhalb, würde bedeuteten, dass de neue Adresse oberhalb der Userlistiert ist. Das Anpassen des Parent Elements würde dann eine Rekursion auslösen
                        Dim KdBaumBewegen As New KDBaum(SourceBaumID)
                        KdBaumBewegen.Nachlesen()
                        KdBaumBewegen.ParentID = NewParentID
                        KdBaumBewegen.Speichern()
                    Else
                        MsgBox("Die Adresse '" & Adresse.Nummer & "' existiert bereits im Baum oberhalb oder unterhalb." & vbNewLine & _
                               "Das Einfügen würde zu einer Rekursion führen. Vorgang wurde abgebrochen.", MsgBoxStyle.Exclamation, "Hinweis")
                        Return
                    End If
                End If
            End If

            ' Finally the selected row moves under the inserted address, completing the insertion.
            Dim KDBaumGelumpe As New KDBaum(DestBaumID)
            KDBaumGelumpe.Nachlesen()
            KDBaumGelumpe.ParentID = NewParentBaumID
            KDBaumGelumpe.Speichern()

            ShowAdresse(Adresse)
        End If
    End Sub
    ''' <summary>
    ''' Menu version of dropping an address on empty space: the selected address row becomes a root,
    ''' and the list is rebuilt with its former parent included.
    ''' </summary>
    Protected Sub popUp_AdresseNachObenVerschieben_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ParentAdr As Adresse
        Dim BaumTag As KDBaumTag = GetSelectedNodeTag()
        If BaumTag Is Nothing OrElse BaumTag.BaumAdresse Is Nothing OrElse BaumTag.KDBaumObject Is Nothing OrElse BaumTag.KDBaumObject.BaumID <= 0 Then Return
        ' The former parent is read before the move, because the move sets ParentID to 0.
        ParentAdr = KDBaumProviderBasis.GetParentAdresseFromParentID(BaumTag.KDBaumObject.ParentID)
        KDBaumProviderBasis.BaumElementVerschieben(BaumTag.KDBaumObject.BaumID, 0)
        LetzteSuchAuswahlUndZusätzlicheAdresseAnzeigen(New Adresse(BaumTag.BaumAdresse.Nummer, BaumTag.BaumAdresse.Gruppe), ParentAdr, BaumTag.KDBaumObject.BaumID)
    End Sub

#Region "KDMain"

    ''' <summary>
    ''' Opens the batch view limited to the clicked element's subtree: the BaumID becomes the filter
    ''' ID. In whole-tree mode the main form switches view; in main-node mode a separate batch
    ''' window opens.
    ''' </summary>
    Protected Sub popUp_StapelErzeugen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim BaumID As Integer
        BaumID = GetBaumID(sender)
        If BaumID <= 0 Then Return
        DetailFormSpeichern()
        ' Pending detail edits are saved first, so the batch list sees them.
        Dim KDStapelOptionen As New KDStapelOption(KDStapelListeFunkAuswahl.Listen)
        KDStapelOptionen.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Stapel
        KDStapelOptionen.KDStapelVerwendungAuswahl = KDStapelProvider.KDStapelVerwendung.Eingrenzung
        KDStapelOptionen.KDStapelFilter.FilterID = BaumID
        ' Only a KDMain main form can switch views; other main forms get no batch view in this
        ' mode.
        If _GenerateBaumOpt = GenerateBaumOption.AddElementsToBaum Then
            Dim KDMain As KDMain = TryCast(_MainForm, KDMain)
            If Not KDMain Is Nothing Then
                KDMain.SetKDMainAnsicht(KDMain.KDMainAnsichtOption.Stapelverarbeitung, KDStapelOptionen)
            End If
        ElseIf _GenerateBaumOpt = GenerateBaumOption.AddElementsToMainNode Then
            ' The separate window becomes an MDI child when the main form has an MDI parent, else
            ' a free window.
            Dim KDStapel As New KDStapel(KDStapelOptionen)
            If Not _MainForm.MDIParent Is Nothing Then
                KDStapel.MdiParent = _MainForm.MDIParent
            End If
            KDStapel.Show()
        End If
    End Sub

#End Region

#Region "MenüDatei"

    ''' <summary>
    ''' Completes the selected "Adressen" group node, the same as clicking it.
    ''' </summary>
    Protected Sub popUp_AlleAdressenEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        AdressenNachladen(_Baum.SelectedNode)
    End Sub
    Protected Sub popUp_AlleVorgängeEinlesen_Click(ByVal sender As Object, ByVal e As EventArgs)
        VorgängeNachladen(_Baum.SelectedNode)
    End Sub

    ''' <summary>
    ''' The four equipment print items differ only in the preview flag and the paper orientation.
    ''' </summary>
    Protected Sub popUp_AusstattungDrucken_Click(ByVal sender As Object, ByVal e As EventArgs)
        AusstattungDrucken(GetBaumID(sender), False, KDDruckProvider.DruckPapierFormatOption.Hochformat)
    End Sub
    Protected Sub popUp_AusstattungDruckenQuerformat_Click(ByVal sender As Object, ByVal e As EventArgs)
        AusstattungDrucken(GetBaumID(sender), False, KDDruckProvider.DruckPapierFormatOption.Querformat)
    End Sub
    Protected Sub popUp_AusstattungDruckenVorschau_Click(ByVal sender As Object, ByVal e As EventArgs)
        AusstattungDrucken(GetBaumID(sender), True, KDDruckProvider.DruckPapierFormatOption.Hochformat)
    End Sub
    Protected Sub popUp_AusstattungDruckenVorschauQuerformat_Click(ByVal sender As Object, ByVal e As EventArgs)
        AusstattungDrucken(GetBaumID(sender), True, KDDruckProvider.DruckPapierFormatOption.Querformat)
    End Sub

    ''' <summary>
    ''' Creates orders. The address item starts a small-order entry in the external application; the
    ''' three equipment items pass the row to KDRegieProvider with the matching field type.
    ''' Afterwards an open positions or due-date detail form is reloaded, passing True.
    ''' </summary>
    Protected Sub popUp_RegieauftragErstellen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim BaumTag As KDBaumTag
        BaumTag = GetSelectedNodeTag()
        If BaumTag Is Nothing Then Return
        Dim MenuItem As ToolStripMenuItem
        Dim BaumID As Integer
        MenuItem = TryCast(sender, ToolStripMenuItem)
        If MenuItem Is Nothing Then Return
        BaumID = UtilInt.NZ(MenuItem.Tag)
        If BaumID <= 0 Then Return

        DetailFormSpeichern()
        Dim RegieProvider As New KDRegieProvider()
        ' The item text tells the address item and the three equipment items apart, so the texts
        ' must match those set in CreatePopUpMenueBaum.
        Select Case MenuItem.Text
            Case "Regieauftrag erstellen"
                ' In test mode the external application is not called.
                If Not App.CheckIsTest() Then
                    If Not BaumTag.BaumAdresse Is Nothing Then
                        Dim RootAdresse As Adresse
                        RootAdresse = KDBaumProviderBasis.GetRootAdresseFromBaumID(BaumID)
                        ' When the address sits below another root address, both are passed, root
                        ' first; otherwise only the selected address is passed.
                        If Not RootAdresse Is Nothing AndAlso RootAdresse.Nummer <> BaumTag.BaumAdresse.Nummer Then
                            ' Vorgangsadresse erstellen
                            App.AccessApplication.Run("ActivateAccess")
                            App.AccessApplication.Run("KleinteileAnlegen", RootAdresse.Gruppe, RootAdresse.Nummer, "", BaumTag.BaumAdresse.Gruppe, BaumTag.BaumAdresse.Nummer)
                        Else
                            App.AccessApplication.Run("ActivateAccess")
                            App.AccessApplication.Run("KleinteileAnlegen", BaumTag.BaumAdresse.Gruppe, BaumTag.BaumAdresse.Nummer)
                        End If
                    End If
                End If
            ' The three equipment items pass the equipment row's BaumID with the order kind.
            Case "Arbeitsauftrag"
                RegieProvider.KD_RegieÜbergabe(BaumID, KDStapelProvider.KDStapelRegieFeldTyp.Arbeitsauftrag)
            Case "Wartungsauftrag"
                RegieProvider.KD_RegieÜbergabe(BaumID, KDStapelProvider.KDStapelRegieFeldTyp.Wartungsauftrag)
            Case "Wartungsrechnung"
                RegieProvider.KD_RegieÜbergabe(BaumID, KDStapelProvider.KDStapelRegieFeldTyp.Wartungsrechnung)
        End Select
        ' Open detail forms are reloaded because creating orders can change their data; the second
        ' argument True is passed to both.
        If Not Me._MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf (Me._MainForm.DetailFormHolder.SubForm) Is KDDetailPositionen Then
            Dim DetailPositionen As KDDetailPositionen
            DetailPositionen = TryCast(Me._MainForm.DetailFormHolder.SubForm, KDDetailPositionen)
            DetailPositionen.ShowPositionen(DetailPositionen.KDBaumObject, True)
        End If
        If Not Me._MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf (Me._MainForm.DetailFormHolder.SubForm) Is KDDetailFälligkeiten Then
            Dim DetailFälligkeiten As KDDetailFälligkeiten
            DetailFälligkeiten = TryCast(Me._MainForm.DetailFormHolder.SubForm, KDDetailFälligkeiten)
            DetailFälligkeiten.ShowFälligkeiten(DetailFälligkeiten.KDBaumObject, True)
        End If
    End Sub
    ''' <summary>
    ''' Creates a project order through the external application. If the root address differs from
    ''' the selected address, the root is passed together with the selected address; otherwise only
    ''' the selected address. Nothing is called in test mode.
    ''' </summary>
    Protected Sub popUp_ProjektauftragErstellen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim BaumID, AdrID As Integer
        Dim BaumTag As KDBaumTag
        Dim AdrContainer As Adresse
        BaumID = GetBaumID(sender)
        If BaumID <= 0 Then Return
        BaumTag = GetSelectedNodeTag()
        If BaumTag Is Nothing OrElse BaumTag.BaumAdresse Is Nothing Then Return
        AdrID = BaumTag.BaumAdresse.Nummer

        AdrContainer = KDBaumProviderBasis.GetRootAdresseFromBaumID(BaumID)

        If Not App.CheckIsTest() Then
            If Not AdrContainer Is Nothing AndAlso AdrContainer.Nummer <> AdrID Then
                App.AccessApplication.Run("AdrVerwProjektauftragMitBaustelleErstellen", AdrContainer.Nummer, AdrID)
            Else
                App.AccessApplication.Run("AdrVerwProjektauftragErstellen", AdrID)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Opens the appointment planner for the selected address with empty text and the default date
    ''' literal.
    ''' </summary>
    Protected Sub popUp_TerminErstellen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim BaumTag As KDBaumTag = GetSelectedNodeTag()
        If BaumTag Is Nothing OrElse BaumTag.BaumAdresse Is Nothing Then Return

        tpConnect.OpenTerminplanerTerminAnlegen_Kunde(BaumTag.BaumAdresse.Nummer, "", #1/1/1900#)

    End Sub

#End Region

#Region "MenüBearbeiten"

    ''' <summary>
    ''' Edits the selected equipment item in a dialog after saving pending detail edits. On OK an
    ''' open equipment detail form is reloaded, passing True, but only if the selected node itself
    ''' is the equipment node.
    ''' </summary>
    Protected Sub popUp_AnlageBearbeiten_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim BaumID As Integer
        Dim BaumTag As KDBaumTag
        BaumTag = GetSelectedNodeTag()
        If BaumTag Is Nothing OrElse BaumTag.Anlage Is Nothing Then Return
        BaumID = GetBaumID(sender)
        If BaumID <= 0 Then Return
        DetailFormSpeichern()
        Dim FormAnlageBearbeiten As New KDAnlageBearbeiten()
        FormAnlageBearbeiten.ShowAnlage(BaumTag.Anlage)
        If FormAnlageBearbeiten.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Child nodes of equipment also carry the item in their tag, so the type check limits
            ' the refresh to equipment nodes.
            If BaumTag.ElementTyp = KDBaumElementOption.Anlage Then
                If Not Me._MainForm.DetailFormHolder.SubForm Is Nothing AndAlso TypeOf (Me._MainForm.DetailFormHolder.SubForm) Is KDDetailAnlage Then
                    Dim DetailAnlagen As KDDetailAnlage
                    DetailAnlagen = TryCast(Me._MainForm.DetailFormHolder.SubForm, KDDetailAnlage)
                    DetailAnlagen.ShowAnlage(BaumTag.Anlage, True)
                End If
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Shows deployment times and costs in the external application for the row's address and
    ''' ObjektID, which is the equipment ID for equipment rows. Nothing is called in test mode or
    ''' when either value cannot be found.
    ''' </summary>
    Protected Sub popUp_EinsätzeZeiten_Click(ByVal sender As Object, ByVal e As EventArgs)
        If App.CheckIsTest() Then Return

        Dim BaumID, ObjektID As Integer
        BaumID = GetBaumID(sender)
        If BaumID <= 0 Then Return
        Dim Adresse As Adresse
        Adresse = KDBaumProviderBasis.GetAdresseFromBaumID(BaumID)
        If Adresse Is Nothing Then Return
        ObjektID = KDBaumProviderBasis.GetObjectIDFromBaumID(BaumID)
        If ObjektID <= 0 Then Return

        App.AccessApplication.Run("KD_EinsätzeZeiten_KostenAnzeigen", Adresse.Nummer, ObjektID)

    End Sub

    ''' <summary>
    ''' Deletes the selected element and its data after a confirmation that defaults to No, then
    ''' rebuilds the last list with the deleted row's parent selected.
    ''' </summary>
    Protected Sub popUp_BaumElementLöschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        If _Baum.SelectedNode Is Nothing Then Return
        Dim Text As String
        Text = UtilString.NZ(_Baum.SelectedNode.Text).Replace("&", "&&")
        ' "&" is doubled so that the node text shows literally in the box.
        If EvrovanMsgBox.Show("'" & Text & "' wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo,
                           "Löschen", "Nicht löschen", "KDBaum", "ElementLöschenFrage", "Kundendienst") <> EvrovanMsgBoxResult.EvrovanYes Then Return
        Dim BaumID As Integer
        BaumID = GetBaumID(sender)
        If BaumID <= 0 Then Return
        Dim BaumTag As KDBaumTag
        BaumTag = TryCast(_Baum.SelectedNode.Tag, KDBaumTag)
        If Not BaumTag Is Nothing AndAlso Not BaumTag.KDBaumObject Is Nothing Then
            ' Deletion goes ahead only if the menu's BaumID still equals the selected node's row;
            ' otherwise nothing is deleted.
            If BaumID = BaumTag.KDBaumObject.BaumID Then
                KDBaumProviderBasis.BaumElementMitDatenLöschen(BaumID, BaumTag.KDBaumObject.Typ, BaumTag.KDBaumObject.ObjektID)
                ' Setting the parent ID first makes the rebuild select the parent;
                ' LetzteSuchAuswahlAnzeigen sets it again with the same value.
                _SearchBaumID = BaumTag.KDBaumObject.ParentID ' wenn Element gelöscht wird bzw. Suche wieder aufgerufen wird
                LetzteSuchAuswahlAnzeigen(BaumTag.KDBaumObject.ParentID)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Stores the selected element's BaumID with the menu item's text tag in the shared clipboard;
    ''' no data is copied until paste.
    ''' </summary>
    Protected Sub popUp_BaumElementKopieren_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Sender1 As ToolStripMenuItem
        Sender1 = TryCast(sender, ToolStripMenuItem)
        If Sender1 Is Nothing Then Return
        Dim BaumTag As KDBaumTag
        BaumTag = GetSelectedNodeTag()
        If BaumTag Is Nothing OrElse BaumTag.KDBaumObject Is Nothing Then Return
        Dim Text As String
        ' The tag holds the node text with "&" already doubled, so the paste item shows it
        ' correctly.
        Text = UtilString.NZ(Sender1.Tag)
        CurrentKDBaumClipboard = New KDBaumClipboard(BaumTag.KDBaumObject.BaumID, Text)
    End Sub
    ''' <summary>
    ''' Pastes the clipboard element under the row in the item tag after confirmation. A source with
    ''' any address anywhere below it is refused; otherwise BaumKopieren copies it with False as
    ''' third argument and, on success, the list is rebuilt with the target selected.
    ''' </summary>
    Protected Sub popUp_BaumElementEinfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ParentBaumID As Integer
        ParentBaumID = GetBaumID(sender)
        If ParentBaumID <= 0 Then Return
        If CurrentKDBaumClipboard Is Nothing Then Return

        If EvrovanMsgBox.Show("'" & CurrentKDBaumClipboard.ElementText & "' einfügen?", EvrovanMsgBoxStyle.ButtonYesNo, "Einfügen", "Abbrechen", "Baumelement einfügen") <> EvrovanMsgBoxResult.EvrovanYes Then Return

        Dim ExistsChildAdrsBaumID As Integer
        ' Checked again at paste time, because address children may have been added since the
        ' copy.
        ExistsChildAdrsBaumID = KDBaumProviderBasis.GetChildBaumID(CurrentKDBaumClipboard.BaumID, KDObjectTyp.Adresse)
        If ExistsChildAdrsBaumID > 0 Then ' irgendein Adresse Unterbaum ist vorhanden
            MsgBox("Die Adresse hat im Baum Unteradressen." + vbNewLine + vbNewLine + _
                   "Kundendienst Daten können nicht kopiert werden.", MsgBoxStyle.Exclamation, "Kundendienst kopieren")
        Else
            ' When the copy fails, the tree is not rebuilt.
            If KDBaumProviderBasis.BaumKopieren(CurrentKDBaumClipboard.BaumID, ParentBaumID, False) Then
                LetzteSuchAuswahlAnzeigen(ParentBaumID)
            End If
        End If

    End Sub


    ' MenüDrucken
    Protected Sub popUp_MesswerteDrucken_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Saves pending detail edits, then opens the measurement print dialog for the row in the
        ' item tag.
        Dim BaumID As Integer
        BaumID = GetBaumID(sender)
        If BaumID <= 0 Then Return

        DetailFormSpeichern()
        Dim FormDrucken As New KDMesswerteDrucken(BaumID)
        FormDrucken.ShowDialog()
    End Sub

    ''' <summary>
    ''' The contract and checklist items differ only in the preview flag.
    ''' </summary>
    Protected Sub popUp_VertragDrucken_Click(ByVal sender As Object, ByVal e As EventArgs)
        VertragDrucken(GetBaumID(sender), False)
    End Sub
    Protected Sub popUp_VertragVorschau_Click(ByVal sender As Object, ByVal e As EventArgs)
        VertragDrucken(GetBaumID(sender), True)
    End Sub
    Protected Sub popUp_ChecklisteDrucken_Click(ByVal sender As Object, ByVal e As EventArgs)
        ChecklisteDrucken(GetBaumID(sender), False)
    End Sub
    Protected Sub popUp_ChecklisteVorschau_Click(ByVal sender As Object, ByVal e As EventArgs)
        ChecklisteDrucken(GetBaumID(sender), True)
    End Sub

    Protected Sub popUp_IndividChecklisteDrucken_Click(ByVal sender As Object, ByVal e As EventArgs)
        IndividChecklisteDrucken(GetBaumID(sender), False)
    End Sub
    Protected Sub popUp_IndividChecklisteVorschau_Click(ByVal sender As Object, ByVal e As EventArgs)
        IndividChecklisteDrucken(GetBaumID(sender), True)
    End Sub
    ''' <summary>
    ''' Adds a searched address to the current list and rebuilds, so it appears next to the
    ''' addresses already shown. A duplicate is not filtered out here.
    ''' </summary>
    Protected Sub popUp_WeitereAdresseAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Adr As Adresse
        Dim ListeAdressen As AdresseCollection
        Adr = Adresse.Suchen(AdrGruppe.Kunde)
        If Not Adr Is Nothing Then
            ListeAdressen = New AdresseCollection()
            For Each KDBaumAdresse As KDBaumAdresse In _SelAdressen
                If Not KDBaumAdresse Is Nothing Then
                    ListeAdressen.Add(New Adresse(KDBaumAdresse.Nummer, KDBaumAdresse.Gruppe))
                End If
            Next
            ListeAdressen.Add(Adr)
            ShowAdressen(ListeAdressen)
        End If
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Edit mode for the menu items. The setter cannot turn editing on without the customer-service
    ''' access right.
    ''' </summary>
    Public Property BearbeitenStatus() As Boolean Implements IKDBaumProvider.BearbeitenStatus
        Get
            Return _BearbeitenStatus
        End Get
        Set(ByVal value As Boolean)
            ' Without the access right any value is stored as False.
            If Not _ZugriffsrechtKundendienstBearbeiten Then
                _BearbeitenStatus = False
            Else
                _BearbeitenStatus = value
            End If
        End Set
    End Property

#End Region


End Class
