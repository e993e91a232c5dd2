' Lets the user edit the tree of interests of one address group in a TreeView and writes the
' result back as AdrInteresse objects. On load a builder fills the tree and returns the collection
' of existing interests, whose entries are looked up by each node's Name; nodes created here are
' told apart only by the Tag "Added". Adding, renaming and deleting change the tree and set flags
' on collection entries. Saving then walks the tree in display order, assigns position-based IDs,
' appends the entries flagged for deletion and calls Speichern on each. Closing without saving
' leaves the dialog result Cancel.
Imports Quatero.Basis.Forms

Public Class AdrInteressenBaumKonfig
    Inherits Quatero.Basis.Forms.EvrovanForm


#Region "Konstante"

    ''' <summary>
    ''' Maximum length of an interest name; every input box used for adding or renaming is capped to
    ''' it.
    ''' </summary>
    Private Const MAX_BEZEICHNUNG_ADRESSE As Integer = 30

#End Region


#Region "Mitglieder"

    ''' <summary>
    ''' Group passed to the constructor; it goes to the tree builder and is set on each interest
    ''' created in Speichern.
    ''' </summary>
    Private m_Gruppe As AdrGruppe
    ''' <summary>
    ''' Existing interests returned by the tree builder, indexed by TreeNode.Name when renaming,
    ''' deleting and saving; entries flagged for deletion stay here and are picked up by Speichern
    ''' after the tree walk.
    ''' </summary>
    Private m_InteressColl As AdrInteresseCollection
    ''' <summary>
    ''' Used only to form the key of new nodes: arithmetic binds tighter than &amp;, so "ID" &amp;
    ''' m_NeuIDCount - 1 yields "ID-2", and the value is never changed in this class.
    ''' </summary>
    Private m_NeuIDCount As Integer = -1

#End Region


#Region "Konstruktor"

    ''' <summary>
    ''' Instanziert ein Interessenbaum Konfigformular
    ''' </summary>
    Public Sub New(ByVal Gruppe As AdrGruppe)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        Me.InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Gruppe = Gruppe
    End Sub

#End Region


#Region "Ereignisse Form"

    Private Sub AdrInteressenBaumKonfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must run before any edit, because renaming, deleting and saving index into
        ' m_InteressColl, which ShowData sets.
        Me.ShowData()
    End Sub

    Private Sub AdrInteressenBaumKonfig_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Any close other than through the save button, including Abbrechen and the window's close
        ' box, reports Cancel to the caller.
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region


#Region "Daten Anzeigen"

    Private Sub ShowData()
        ' Erzeugung des BaumBuilders
        Dim treeBuilder As New AdrInteressenBaumBuilder(Me.trvInteressen, Me.m_Gruppe)
        ' Erzeugung der Knoten 
        Me.m_InteressColl = treeBuilder.GenerateInteressenBaum()
    End Sub

#End Region


#Region "Ereignisse Baum"

    Private Sub trvInteressen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trvInteressen.MouseDown
        ' Selecting the node under the cursor first makes the right-click menu act on the clicked
        ' node instead of the previous selection.
        Dim hitNode As System.Windows.Forms.TreeNode = trvInteressen.GetNodeAt(New System.Drawing.Point(e.X, e.Y))

        If Not hitNode Is Nothing Then
            trvInteressen.SelectedNode = hitNode
        End If

        '-------------------------
        'Rechte Maustaste
        '-------------------------
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim PopMenu As New PopUp(Me)

            ' AndAlso binds tighter than Or, so the main-point entry appears when the first root
            ' node is selected or when the tree is empty.
            If trvInteressen.SelectedNode IsNot Nothing AndAlso trvInteressen.SelectedNode.Parent Is Nothing AndAlso trvInteressen.SelectedNode.Index = 0 _
                    Or trvInteressen.Nodes.Count <= 0 Then

                PopMenu.AddItem("Hauptpunkt hinzufügen", "Plus", AddressOf popUp_HauptPunktDazu_Click)
            End If

            ' Sibling and child entries need an existing node, so they are offered only when the
            ' tree has nodes; rename and delete are always listed.
            If trvInteressen.Nodes.Count > 0 Then
                PopMenu.AddItem("Punkt hinzufügen", "Plus", AddressOf popUp_PunktDazu_Click)
                PopMenu.AddItem("Unterpunkt hinzufügen", "PlusUntermenu", AddressOf popUp_UnterPunktDazu_Click)
            End If
            PopMenu.AddItemSeperator()
            PopMenu.AddItem("Umbenennen", AddressOf popUp_Umbenennen_Click)
            PopMenu.AddItem("Löschen", "Minus", AddressOf popUp_Löschen_Click)
            PopMenu.Show()

        End If
    End Sub

    Private Sub btnPunktDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPunktDazu.Click
        ' With the first root node selected, the button adds a new main point at the very top
        ' (index 0) instead of after it; an empty tree likewise gets its first main point this
        ' way.
        If (trvInteressen.SelectedNode IsNot Nothing AndAlso trvInteressen.SelectedNode.Parent Is Nothing AndAlso trvInteressen.SelectedNode.Index = 0) _
                    Or trvInteressen.Nodes.Count <= 0 Then
            Me.HauptpunktDazu()
        Else
            Me.PunktDazu()
        End If

    End Sub

    Private Sub btnUnterPunktDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnterPunktDazu.Click
        Me.UnterpunktDazu()
    End Sub

    Private Sub btnUmbenennen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUmbenennen.Click
        Me.PunktUmbenennen()
    End Sub

    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        Me.PunktLöschen()
    End Sub

    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        ' Saving runs before DialogResult is set to OK, so the FormClosed handler leaves OK in
        ' place.
        Me.Speichern()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

#End Region


#Region "Methoden"

    ''' <summary>
    ''' Inserts a new sibling directly after the selected node, in the root collection for a
    ''' top-level node or in the parent's children otherwise; empty input adds nothing.
    ''' </summary>
    Private Sub PunktDazu()
        Dim newNode As System.Windows.Forms.TreeNode
        If trvInteressen.SelectedNode IsNot Nothing Then

            Dim eb As New EvrovanEingabeBox("Bezeichnung", "Interesse anlegen", "")
            eb.EingabeFeld.MaxLength = MAX_BEZEICHNUNG_ADRESSE
            eb.ShowDialog()
            Dim EingabeString As String = Quatero.Basis.Datentypen.UtilString.NZ(eb.Result)

            If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(EingabeString) Then
                Dim theParentNode As System.Windows.Forms.TreeNode = trvInteressen.SelectedNode.Parent
                If theParentNode Is Nothing Then
                    newNode = trvInteressen.Nodes.Insert(trvInteressen.SelectedNode.Index + 1, "ID" & m_NeuIDCount - 1, EingabeString)
                    ' The "Added" tag is what Speichern and PunktLöschen use to tell new nodes
                    ' from those that have an entry in m_InteressColl.
                    newNode.Tag = "Added"
                Else
                    newNode = theParentNode.Nodes.Insert(trvInteressen.SelectedNode.Index + 1, "ID" & m_NeuIDCount - 1, EingabeString)
                    newNode.Tag = "Added"
                End If

            End If

        End If

    End Sub

    Private Sub UnterpunktDazu()
        If trvInteressen.SelectedNode IsNot Nothing Then
            ' Level is zero-based, so level 4 is the fifth level; refusing children there caps the
            ' tree at five levels.
            If trvInteressen.SelectedNode.Level = 4 Then

                MsgBox("Sie können nicht mehr als 5 Ebenen hinzufügen.", MsgBoxStyle.Exclamation, "Hinweis")

            Else

                Dim eb As New Quatero.Basis.Forms.EvrovanEingabeBox("Bezeichnung", "Interesse anlegen", "")
                eb.EingabeFeld.MaxLength = MAX_BEZEICHNUNG_ADRESSE
                eb.ShowDialog()
                Dim EingabeString As String = Quatero.Basis.Datentypen.UtilString.NZ(eb.Result)

                If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(EingabeString) Then
                    Dim tmpNode As System.Windows.Forms.TreeNode

                    ' New children go to the top of the child list, and expanding the parent makes
                    ' them visible right away.
                    tmpNode = trvInteressen.SelectedNode.Nodes.Insert(0, "ID" & m_NeuIDCount - 1, EingabeString)
                    tmpNode.Tag = "Added"
                    trvInteressen.SelectedNode.Expand()

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Inserts a new top-level point before all others, without needing a selection.
    ''' </summary>
    Private Sub HauptpunktDazu()
        Dim newNode As System.Windows.Forms.TreeNode

        Dim eb As New Quatero.Basis.Forms.EvrovanEingabeBox("Bezeichnung", "Interesse anlegen", "")
        eb.EingabeFeld.MaxLength = MAX_BEZEICHNUNG_ADRESSE
        eb.ShowDialog()
        Dim EingabeString As String = Quatero.Basis.Datentypen.UtilString.NZ(eb.Result)

        If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(EingabeString) Then
            newNode = trvInteressen.Nodes.Insert(0, "ID" & m_NeuIDCount - 1, EingabeString)
            newNode.Tag = "Added"
        End If

    End Sub

    Private Sub PunktUmbenennen()
        If trvInteressen.SelectedNode IsNot Nothing Then

            Dim eb As New Quatero.Basis.Forms.EvrovanEingabeBox("Bezeichnung", "Interesse Umbennenen", "")
            eb.EingabeFeld.MaxLength = MAX_BEZEICHNUNG_ADRESSE
            eb.EingabeFeld.Text = Me.trvInteressen.SelectedNode.Text
            eb.ShowDialog()

            ' The collection entry is changed in place and flagged for update; the node text is
            ' set too, because Speichern takes the name of a new node from its text.
            If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(eb.Result) Then
                Me.m_InteressColl(trvInteressen.SelectedNode.Name).UpdateFlag = True
                Me.m_InteressColl(trvInteressen.SelectedNode.Name).Bezeichnung = CStr(eb.Result)
                trvInteressen.SelectedNode.Text = CStr(eb.Result)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Deletes a node with its whole subtree. The outer call asks for confirmation and, without a
    ''' node argument, takes the selected node, while the recursive calls for children skip the
    ''' prompt.
    ''' </summary>
    Private Sub PunktLöschen(Optional ByVal NodeToDelete As System.Windows.Forms.TreeNode = Nothing, Optional ByVal RekursivAufruf As Boolean = False)
        If Not RekursivAufruf Then
            If Quatero.Basis.Forms.EvrovanMsgBox.Show("Dieser Vorgang hat Auswirkungen auf alle Adressdaten. Wirklich löschen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "AdrBaumKonfig", "Löschen", "Achtung") <> Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then Return
        End If

        If NodeToDelete Is Nothing Then
            If trvInteressen.SelectedNode IsNot Nothing Then
                NodeToDelete = trvInteressen.SelectedNode
            End If
        End If

        If NodeToDelete IsNot Nothing Then
            ' Löschflag wird nur gesetzt wenn es keiner aus dieser Maske ist, weil dann ist nur der Insert nicht passiert
            If NodeToDelete.Tag <> "Added" Then
                Me.m_InteressColl(NodeToDelete.Name).DeleteFlag = True
            End If

            ' Kindknoten löschen
            If NodeToDelete.Nodes.Count > 0 Then
                ' The children are copied to a list first, because each recursive call removes its
                ' node from the collection being walked.
                For Each nChild As System.Windows.Forms.TreeNode In NodeToDelete.Nodes.Cast(Of System.Windows.Forms.TreeNode)().ToList()
                    PunktLöschen(nChild, True)
                Next
            End If

            ' Knoten entfernen
            trvInteressen.Nodes.Remove(NodeToDelete)

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the full list to save from the current tree: each root gets the next top-level
    ''' position and BaumAuflisten adds its descendants depth-first, so every interest's ID follows
    ''' its place in the tree.
    ''' </summary>
    Private Sub Speichern()

        ' Neue Interessen Collection instanzieren
        Dim tmpInteressenColl As New AdrInteresseCollection

        Dim tmpInteresse As AdrInteresse
        ' Start value before the first increment; the top-level positions are successive results
        ' of IncString from here.
        Dim nodePos As String = "00"

        ' Knoten rekursiv holen und anderst Speichern
        For Each nNode As System.Windows.Forms.TreeNode In trvInteressen.Nodes
            nodePos = Quatero.Basis.Datentypen.UtilString.IncString(nodePos)
            'Checken ob es sich um einen neuen Knoten handelt
            If nNode.Tag = "Added" Then
                'neues Interesse anlegen
                tmpInteresse = New AdrInteresse

                tmpInteresse.InteressenId = nodePos
                tmpInteresse.Bezeichnung = nNode.Text
                tmpInteresse.AdrGruppe = m_Gruppe
                tmpInteresse.InsertFlag = True
            Else
                '_InteressenColl aus der VariablenCollection holen
                tmpInteresse = Me.m_InteressColl(nNode.Name)
                ' Existing entries are reused with their new position; an ID differing from the
                ' loaded backup marks them for update, so moving a node counts as a change.
                tmpInteresse.InteressenId = nodePos
                ' Interessens Id Vergleichen - UpdateFlag
                If tmpInteresse.InteressenId <> tmpInteresse.InteressenIdBackup Then
                    tmpInteresse.UpdateFlag = True
                End If
            End If

            tmpInteressenColl.Add(tmpInteresse)
            Call BaumAuflisten(tmpInteressenColl, nNode, nodePos)

        Next
        ' Gelöschte Daten mitnehmen
        For Each goeNode As AdrInteresse In Me.m_InteressColl
            If goeNode.DeleteFlag = True Then
                nodePos = Quatero.Basis.Datentypen.UtilString.IncString(nodePos)
                goeNode.InteressenId = nodePos
                tmpInteressenColl.Add(goeNode)
            End If
        Next

        ' Interessen Speichern
        For Each tmpInt As AdrInteresse In tmpInteressenColl
            ' Every collected entry is passed to its own Speichern, including entries whose
            ' position did not change.
            tmpInt.Speichern()
        Next

        ' Only when both branch-module settings are on is the module's assembly loaded by name at
        ' runtime. A missing instance or any exception is only logged, so the local save stands
        ' and the dialog still closes with OK.
        If Belletra.Basis.Variables.GlobalVar.Filialmodul_V2 = True AndAlso Belletra.Basis.Variables.GlobalVar.blnFILIALMOD2_InteressenAbgleich = True Then

            'Neues Filialmodul initialisieren
            Try
                Dim classLoader As New Quatero.Basis.Datentypen.ClassLoader("Belletra.Filialmodul2.Events, Version=1.0.0.0, Culture=neutral")
                Dim Filialloader As Belletra.Basis.Interfaces.IBelletraFilialmodul = TryCast(classLoader.GetInstanceByName("EventStarter"), Belletra.Basis.Interfaces.IBelletraFilialmodul)

                If Filialloader IsNot Nothing Then
                    Filialloader.SendeInteressenDaten()
                Else
                    Belletra.Basis.Logging.Alert(1, "Fehler: InteressensAbgleichEvent konnte nicht gesendet werden!")
                End If

            Catch ex As Exception
                Belletra.Basis.Logging.Alert(38, "FilialmodulDLL dynamisch laden", ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds the descendants of nNode depth-first. A child's ID starts from ParentID &amp; "00" and
    ''' is passed through IncString once per sibling, so each level makes the ID longer.
    ''' </summary>
    Private Sub BaumAuflisten(ByVal adrInterColl As AdrInteresseCollection, ByVal nNode As System.Windows.Forms.TreeNode, ByVal ParentID As String)
        Dim nodePos As String = ParentID & "00"

        Dim tmpInt As AdrInteresse
        'Knoten rekursiv holen und anderst Speichern
        For Each nSubNode As System.Windows.Forms.TreeNode In nNode.Nodes
            nodePos = Quatero.Basis.Datentypen.UtilString.IncString(nodePos)
            'Checken ob es sich um einen neuen Knoten handelt
            If nSubNode.Tag = "Added" Then
                'neues Interesse anlegen
                tmpInt = New AdrInteresse

                tmpInt.InteressenId = nodePos
                tmpInt.Bezeichnung = nSubNode.Text
                tmpInt.AdrGruppe = m_Gruppe
                tmpInt.InsertFlag = True
            Else
                '_InteressenColl aus der VariablenCollection holen
                tmpInt = m_InteressColl(nSubNode.Name)
                tmpInt.InteressenId = nodePos
                ' Interessens Id Vergleichen - UpdateFlag
                If tmpInt.InteressenId <> tmpInt.InteressenIdBackup Then
                    tmpInt.UpdateFlag = True
                End If
            End If

            adrInterColl.Add(tmpInt)
            ' Recursing before the next sibling keeps each subtree directly after its parent in
            ' the save order.
            Call BaumAuflisten(adrInterColl, nSubNode, nodePos)

        Next
    End Sub

#End Region


#Region "PopUp"

    ''' <summary>
    ''' The context-menu entries forward to the same methods as the buttons.
    ''' </summary>
    Protected Sub popUp_PunktDazu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PunktDazu()
    End Sub

    Protected Sub popUp_UnterPunktDazu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UnterpunktDazu()
    End Sub

    Protected Sub popUp_HauptPunktDazu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        HauptpunktDazu()
    End Sub

    Protected Sub popUp_Umbenennen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        PunktUmbenennen()
    End Sub

    Protected Sub popUp_Löschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.PunktLöschen()
    End Sub

#End Region

End Class
