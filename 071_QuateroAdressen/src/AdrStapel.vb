''' <summary>
''' Batch window of an address group: the tree picks a function, the upper holder shows the
''' filter preview (AdrStapelEingrVorschau) and the lower holder the chosen function's form.
''' </summary>
Public Class AdrStapel
    Private m_AdrStapelOption As AdrStapelOption

    Public Sub New(ByVal nGruppe As AdrGruppe)
        Me.New(New AdrStapelOption(nGruppe, AdrStapelListeFunkAuswahl.Löschen))
    End Sub

    Public Sub New(ByVal nAdrStapelOption As AdrStapelOption)
        InitializeComponent()
        m_AdrStapelOption = nAdrStapelOption
        m_AdrStapelOption.FormStapelParent = Me
        trvNavigation.ExpandAll()
    End Sub

    ''' <summary>The panes are built once the window shows, on the function the option names.</summary>
    Private Sub AdrStapel_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Select Case m_AdrStapelOption.AdrStapelListeFunkAuswahl
            Case AdrStapelListeFunkAuswahl.Löschen : SelectNode(trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeLoeschen"))
            Case AdrStapelListeFunkAuswahl.Serienbrief : SelectNode(trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeSerienbrief"))
            Case Else : ShowForm(m_AdrStapelOption)
        End Select
    End Sub

    Private Sub AdrStapel_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        SubFormHolder1.SubForm = Nothing
        SubFormHolder2.SubForm = Nothing
    End Sub

    Private Sub trvNavigation_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles trvNavigation.NodeMouseClick
        SelectNode(e.Node)
    End Sub

    ''' <summary>A header stands for its first child.</summary>
    Private Sub SelectNode(ByVal n As TreeNode)
        trvNavigation.SelectedNode = If(n.Nodes.Count > 0, n.Nodes(0), n)
        Select Case trvNavigation.SelectedNode.Name
            Case "NodeSerienbrief"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Serienbrief
                ShowFormSpeziell(New AdrStapelSerienbrief)
            Case "NodeLoeschen"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Löschen
                ShowFormSpeziell(New AdrStapelLoeschen)
            Case "NodeDSGVOLoeschen"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Löschen
                ShowFormSpeziell(New AdrStapelDSGVOLoeschen)
        End Select
        ShowForm(m_AdrStapelOption)
    End Sub

    ''' <summary>The preview is made once; later calls hand it the option again.</summary>
    Private Sub ShowForm(ByVal nAdrStapelOption As AdrStapelOption)
        Dim Vorschau = TryCast(SubFormHolder1.SubForm, AdrStapelEingrVorschau)
        If Vorschau Is Nothing Then
            SubFormHolder1.SubForm = New AdrStapelEingrVorschau(nAdrStapelOption)
        Else
            Vorschau.SetAnsicht(nAdrStapelOption)
        End If
    End Sub

    Private Sub ShowFormSpeziell(ByVal frm As IAdrStapelForm)
        SubFormHolder2.SubForm = CType(frm, Form)
        frm.SetAnsicht(m_AdrStapelOption)
    End Sub

    ''' <summary>Redraws the function form after the preview's choice changed.</summary>
    Public Sub RefreshFormSpeziell()
        If SubFormHolder2.SubForm IsNot Nothing Then SubFormHolder2.SubForm.Refresh()
    End Sub

    ''' <summary>Stores the addresses picked in the preview for the function to work on.</summary>
    Public Sub EingrenzAuswahlSpeichern()
        Dim Vorschau = TryCast(SubFormHolder1.SubForm, AdrStapelEingrVorschau)
        If Vorschau IsNot Nothing Then Vorschau.AuswahlSpeichern()
    End Sub

End Class
