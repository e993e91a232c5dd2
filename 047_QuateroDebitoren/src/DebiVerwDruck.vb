' A form that lets the user pick a list or document from a navigation tree and shows it in a
' hosted subform. The constructor styles and expands the tree and stores the requested starting
' list. When the form is first shown, that list's node is selected. Node selection, whether from
' the start-up choice or a mouse click, runs through SelectNode. SelectNode replaces header nodes
' with their first child and maps the node name to a list value for ShowForm. ShowForm builds the
' subform once and then only switches its view. A small option class carries the starting list.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls

Public Class DebiVerwDruck

    Inherits EvrovanForm

    ''' <summary>
    ''' Read only by LoadNode, so it only decides which node is selected when the form is first
    ''' shown.
    ''' </summary>
    Private m_DruckListeOption As DebiVerwDruckListeOption

#Region "MainForm"

    Public Sub New()

        ' The parameterless form opens on the Rechnungsausgangsliste node.
        Me.New(New DebiVerwDruckListeOption(DebiVerwDruckListe.Rechnungsausgangsliste))

    End Sub

    Public Sub New(ByVal DruckListeOption As DebiVerwDruckListeOption)

        InitializeComponent()

        Me.trvNavigation.ImageList = Basis.App.Bilder.ImageListMenueImage
        Me.trvNavigation.Nodes("NodeListenHeader").ImageKey = "ListenDrucken"
        Me.trvNavigation.Nodes("NodeListenHeader").SelectedImageKey = "ListenDrucken"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeAusgangsliste").ImageKey = "Dokumente"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeAusgangsliste").SelectedImageKey = "Dokumente"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeDetailbuchungsliste").ImageKey = "Legende"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeDetailbuchungsliste").SelectedImageKey = "Legende"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeMahnvorschlagsliste").ImageKey = "Glocke"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeMahnvorschlagsliste").SelectedImageKey = "Glocke"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeFaelligliste").ImageKey = "BerichtBearbeiten"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeFaelligliste").SelectedImageKey = "BerichtBearbeiten"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeSicherheitenliste").ImageKey = "Haus"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeSicherheitenliste").SelectedImageKey = "Haus"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeStatistik").ImageKey = "Balken"
        Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeStatistik").SelectedImageKey = "Balken"

        Me.trvNavigation.Nodes("NodeDokumentenHeader").ImageKey = "OrdnerGruenOffen"
        Me.trvNavigation.Nodes("NodeDokumentenHeader").SelectedImageKey = "OrdnerGruenOffen"
        Me.trvNavigation.Nodes("NodeDokumentenHeader").Nodes("NodeÜberweisungsträger").ImageKey = "Ueberweisung"
        Me.trvNavigation.Nodes("NodeDokumentenHeader").Nodes("NodeÜberweisungsträger").SelectedImageKey = "Ueberweisung"

        ' With the plus/minus glyphs hidden and every node expanded, the user has no glyph for
        ' collapsing a header, so all list and document nodes stay visible.
        Me.trvNavigation.ShowPlusMinus = False

        m_DruckListeOption = DruckListeOption

        Me.trvNavigation.ExpandAll()

    End Sub

    Private Sub DebiVerwDruck_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Selection waits until Shown instead of running in the constructor. SelectNode then
        ' triggers the first ShowForm call, which creates the subform.
        Me.LoadNode()

    End Sub

    Private Sub DebiVerwDrucken_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Clearing the subform leaves SubForm as Nothing, which ShowForm treats as the cue to
        ' build a new subform.
        Me.SubFormHolder1.SubForm = Nothing

    End Sub

#End Region

#Region "Navigationsleiste"

    ''' <summary>
    ''' An option value with no case here, such as Mahnvorschlagsliste, selects no node. In that
    ''' case no subform is created when the form is shown.
    ''' </summary>
    Private Sub LoadNode()

        Select Case m_DruckListeOption.DruckListe

            Case DebiVerwDruckListe.Rechnungsausgangsliste

                Me.SelectNode(Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeAusgangsliste"))

            Case DebiVerwDruckListe.Detailbuchungsliste

                Me.SelectNode(Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeDetailbuchungsliste"))

            Case DebiVerwDruckListe.Fälligkeitsliste

                Me.SelectNode(Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeFaelligliste"))

            Case DebiVerwDruckListe.Sicherheitenliste

                Me.SelectNode(Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeSicherheitenliste"))

            Case DebiVerwDruckListe.Statistik

                Me.SelectNode(Me.trvNavigation.Nodes("NodeListenHeader").Nodes("NodeStatistik"))

            Case DebiVerwDruckListe.Überweisungsträger

                Me.SelectNode(Me.trvNavigation.Nodes("NodeDokumentenHeader").Nodes("NodeÜberweisungsträger"))

        End Select

    End Sub

    Private Sub trvNavigation_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvNavigation.AfterSelect

        ' Bei der Auswahl eines Platzhalters nicht den Platzhalter, sondern das erste Kind auswählen
        If e.Node.Name = "NodeListenHeader" OrElse e.Node.Name = "NodeDokumentenHeader" Then

            ' Setting SelectedNode here raises AfterSelect again for the child, which is not a
            ' header, so the redirect stops after one step. Nodes(0) throws if a header has no
            ' children.
            Me.trvNavigation.SelectedNode = e.Node.Nodes(0)

        End If

    End Sub

    Private Sub trvNavigation_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvNavigation.NodeMouseClick

        ' Only mouse clicks are routed to SelectNode. A selection made with the keyboard reaches
        ' AfterSelect alone, which does not call ShowForm.
        Me.SelectNode(e.Node)

    End Sub

    ''' <summary>
    ''' For example, clicking NodeDokumentenHeader selects its first child, NodeÜberweisungsträger,
    ''' and then shows Überweisungsträger. Node names that match no case change the selection but
    ''' not the subform.
    ''' </summary>
    Private Sub SelectNode(ByVal n As TreeNode)

        If n.Name = "NodeListenHeader" OrElse n.Name = "NodeDokumentenHeader" Then

            Me.trvNavigation.SelectedNode = n.Nodes(0)

        Else

            Me.trvNavigation.SelectedNode = n

        End If

        Select Case Me.trvNavigation.SelectedNode.Name

            Case "NodeAusgangsliste"

                ShowForm(DebiVerwDruckListe.Rechnungsausgangsliste)

            Case "NodeDetailbuchungsliste"

                ShowForm(DebiVerwDruckListe.Detailbuchungsliste)

            Case "NodeMahnvorschlagsliste"

                ShowForm(DebiVerwDruckListe.Mahnvorschlagsliste)

            Case "NodeFaelligliste"

                ShowForm(DebiVerwDruckListe.Fälligkeitsliste)

            Case "NodeSicherheitenliste"

                ShowForm(DebiVerwDruckListe.Sicherheitenliste)

            Case "NodeStatistik"

                ShowForm(DebiVerwDruckListe.Statistik)

            Case "NodeÜberweisungsträger"

                ShowForm(DebiVerwDruckListe.Überweisungsträger)

        End Select

    End Sub

    ''' <summary>
    ''' The first call creates a DebiVerwDruckAusgangsliste for the given list. Later calls keep
    ''' that same instance and only call SetAnsicht. If the holder contains a subform of another
    ''' type, TryCast returns Nothing and the call changes nothing.
    ''' </summary>
    Public Sub ShowForm(ByVal Liste As DebiVerwDruckListe)

        If Me.SubFormHolder1.SubForm Is Nothing Then

            Me.SubFormHolder1.SubForm = New DebiVerwDruckAusgangsliste(Liste)

        Else

            Dim s As DebiVerwDruckAusgangsliste = TryCast(Me.SubFormHolder1.SubForm, DebiVerwDruckAusgangsliste)

            If Not s Is Nothing Then

                s.SetAnsicht(Liste)

            End If

        End If

    End Sub
#End Region

End Class

''' <summary>
''' Wraps the list value that decides which node DebiVerwDruck selects when it is first shown.
''' </summary>
Public Class DebiVerwDruckListeOption

    Public Sub New(ByVal DruckListe As DebiVerwDruckListe)

        Me.DruckListe = DruckListe

    End Sub

    Public Property DruckListe As DebiVerwDruckListe

End Class
