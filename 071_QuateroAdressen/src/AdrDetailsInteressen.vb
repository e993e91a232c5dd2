''' <summary>The interests of the address as a tree to tick (AdrInteressenBaumBuilder).</summary>
Public Class AdrDetailsInteressen
    Inherits AdrDetailsListe

    Private ReadOnly trvInteressen As New TreeView With {.Dock = DockStyle.Fill, .CheckBoxes = True, .Name = "trvInteressen"}
    Private m_Builder As AdrInteressenBaumBuilder

    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        MyBase.New(nAdresse, nMainForm, False)
        ' The base's grid stays among the controls but hidden, and the tree fills the panel in its
        ' place.
        grdListe.Visible = False
        Controls.Add(trvInteressen)
    End Sub

    Protected Overrides Function Abfrage() As String
        Return "SELECT InteressenID FROM [AdressenInteressen Neu] WHERE AdrNr=@Nummer AND AdrGruppe=@Gruppe"
    End Function

    Public Overrides Sub ShowAdresse(ByVal nAdresse As Adresse)
        If nAdresse IsNot Nothing Then m_Adresse = nAdresse
        ' The tree is cleared and a new builder is made for each shown address, so no ticks carry
        ' over from the last one; the builder first builds the nodes, then ticks those of the
        ' address.
        trvInteressen.Nodes.Clear()
        m_Builder = New AdrInteressenBaumBuilder(trvInteressen, m_Adresse)
        m_Builder.GenerateInteressenBaum()
        m_Builder.LoadInteressenBaum()
    End Sub

    ''' <summary>Called by the main form when it saves: writes the ticked interests.</summary>
    Public Overrides Sub SetDataChangesToMain()
        ' The builder exists only after ShowAdresse has run, so before Load nothing is written.
        If m_Builder IsNot Nothing Then m_Builder.SaveInteressenBaum()
    End Sub
End Class
