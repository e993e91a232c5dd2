' Part of the article search form: it tracks whether a new search has started, keeps a cart sort
' counter and swaps in the result subform for the current mask mode. SubFormSetzen builds that
' subform, passes it the where condition and the single-selection flag, and stores the mode as the
' global default. It then sets the deep-link id, refreshes the cart and notepad grids, and repeats
' the search if a search term is present. NotizBlockInit fills the notepad combo before refreshing
' the notepad grid.
Imports Quatero.Basis.Datenbank

Partial Public Class Artikel_Suchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Setting True disables the back button; setting False leaves the button's state unchanged.
    ''' </summary>
    Private Property m_NeuerSuchVorgang() As Boolean
        Get
            Return m_boolNeuerSuchVorgang
        End Get
        Set(ByVal value As Boolean)
            m_boolNeuerSuchVorgang = value
            If m_boolNeuerSuchVorgang Then
                'Bei einem neuen Suchvorgang zurückSchalter immer deaktivieren
                ZurückSchalterEnable(False)
            End If
        End Set
    End Property



    Public Sub ZurückSchalterEnable(ByVal Aktiviert As Boolean)
        btnSuchenZurück.Enabled = Aktiviert
    End Sub



    Public Sub InitSortWarenkorb()
        SortWarenkorb = 0
    End Sub

    ''' <summary>
    ''' Each call adds one, so InitSortWarenkorb followed by three calls leaves SortWarenkorb at 3.
    ''' </summary>
    Public Sub IncSortWarenkorb()
        SortWarenkorb = SortWarenkorb + 1
    End Sub

    Private Sub SubFormSetzen()
        ' A mode outside these four cases creates no new subform, so m_CurrentSuchErgebnisForm
        ' keeps its previous form and the steps below still run against it.
        Select Case m_Maskenmodus
            Case Artikel_GlobalVar.MaskenModus.Händler
                m_CurrentSuchErgebnisForm = New Artikel_Suchen_Händler(Me, Me.m_MitLeeremFormStart)
                m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
                m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
                sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
            Case Artikel_GlobalVar.MaskenModus.Einzel
                m_CurrentSuchErgebnisForm = New Artikel_Suchen_Einzel(Me, Me.m_MitLeeremFormStart)
                m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
                m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
                sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
            Case Artikel_GlobalVar.MaskenModus.Liste
                m_CurrentSuchErgebnisForm = New Artikel_Suchen_Liste(Me, Me.m_MitLeeremFormStart)
                m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
                m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
                sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
            Case Artikel_GlobalVar.MaskenModus.Spalten
                m_CurrentSuchErgebnisForm = New Artikel_Suchen_Spalten(Me, Me.m_MitLeeremFormStart)
                m_CurrentSuchErgebnisForm.WhereBedingung = m_WhereBedingung
                m_CurrentSuchErgebnisForm.NurEinArtikelWählbar = m_NurEinArtikelWählbar
                sfhSuchErgebnis.SubForm = m_CurrentSuchErgebnisForm
        End Select

        VorgabenVerwalten.globalVorgaben.Suche_StandardMaskenModus = m_Maskenmodus

        ' Must follow the Select Case, because it writes to the subform that was just created.
        DeepLinkIdSetzen()


        Call grdArtikelWarenkorbSetzen()
        Call grdNotizZettelSetzen()
        ' An empty search term skips the search, so the new subform stays unfilled until the next
        ' search.
        If Not Basis.Datentypen.UtilString.IsStringLeer(Me.Suchbegriff.textInhalt) Then
            Call Me.NachArtikelSuchen()
        End If

    End Sub


    Private Sub DeepLinkIdSetzen()
        ' With an empty combo the subform's deep-link id is left unset; otherwise the value in
        ' column 4 of the combo goes through NZ to become an integer.
        If cboArtikelWebFirmen.Items.Count > 0 Then
            Dim myFormCtrlHelper As Artikel_FormularControls = New Artikel_FormularControls()
            m_CurrentSuchErgebnisForm.ID_ArtikelDeepLink = Basis.Datentypen.UtilInt.NZ(myFormCtrlHelper.Get_SpaltenWert_From_Combo(cboArtikelWebFirmen, 4))
        End If
    End Sub

    Private Sub NotizBlockInit()
        Dim myFormCtrlHelper As Artikel_FormularControls = New Artikel_FormularControls()
        myFormCtrlHelper.NotizZettelComboSetzen(cboNotizzettel)
        ' If notes exist, the first one is selected and its id from column 2 is stored in
        ' m_NotizKopfId; if not, a placeholder text is shown and m_NotizKopfId is not touched.
        If cboNotizzettel.SourceDataTable.Rows.Count > 0 Then
            cboNotizzettel.SelectedIndex = 0
            m_NotizKopfId = CInt(myFormCtrlHelper.Get_SpaltenWert_From_Combo(cboNotizzettel, 2))
            Call grdNotizZettelSetzen()
        Else
            cboNotizzettel.Text = "<Neuer Notizzettel>"
            Call grdNotizZettelSetzen()
        End If
    End Sub

End Class
