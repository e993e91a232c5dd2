' This form lets the user pick a mail-merge template from the AdressenSerienbriefe table and print
' a service batch as Word letters. SetAnsicht stores the batch option and loads the template
' table. The combo's grid is filled lazily from that cached table when its just-in-time load event
' fires. The last choice is restored on load and written back to the registry on close. Printing
' reaches the parent's preview subform for the batch option and sort order, merges the addresses
' into Word, and on success updates due dates and hands the batch to Regie; KDRegieProvider prints
' work orders and looks up order header data.
Imports Quatero.Basis.FormsCore
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Controls
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Adressen.Allgemein

''' <summary>
''' The form implements IKDStapelForm, so the batch form drives it through SetAnsicht.
''' </summary>
Public Class KDStapelSerienbrief
    Implements IKDStapelForm


#Region "Properties"

    ''' <summary>
    ''' Dies wird beim AufrufVorlagen gesetzt.
    ''' Nicht beim Laden des Formulars gleich immer anzeigen, als nur, wenn aus Aufruf Vorlagen gewünscht
    ''' </summary>
    Public Shared Property UserVorlageText As String = Nothing
#End Region

#Region "Attribute"
    ''' <summary>
    ''' Set by SetAnsicht or the KDStapelOption property; while it is Nothing, restoring and saving
    ''' the registry selection are skipped, and btnDrucken_Click needs its FormStapelParent.
    ''' </summary>
    Private m_KDStapelOption As KDStapelOption
    ''' <summary>
    ''' Cached query result that the lazy combo load reads; while it is Nothing that handler leaves
    ''' the grid empty.
    ''' </summary>
    Private m_SerienbriefVorlageDataTable As DataTable
#End Region

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    ''' <summary>
    ''' Saving on close means the next opening of the form preselects the same template.
    ''' </summary>
    Private Sub KDStapelSerienbrief_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveLastSelectedSerienbrief()
    End Sub


#Region "Public Methoden"
    ''' <summary>
    ''' The option must be stored before LoadFormular, because LoadLastSelectedSerienbrief restores
    ''' nothing while m_KDStapelOption is Nothing.
    ''' </summary>
    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht
        m_KDStapelOption = nKDStapelOption
        LoadFormular()
    End Sub
#End Region

#Region "Private Methoden"
    Private Sub LoadFormular()
        LoadcmbSerienbriefVorlage()
    End Sub

    ''' <summary>
    ''' The table is queried again on every call, so templates edited in the default-values dialog
    ''' appear after a reload.
    ''' </summary>
    Private Sub LoadcmbSerienbriefVorlage()
        ' combo wird in CmbSerienbriefVorlage_EvrovanDataGridViewJustInTimeComboCtl_Load gefüllt
        m_SerienbriefVorlageDataTable = SqlConnect.GetData("SELECT AdressenSerienbriefe.Bezeichnung, AdressenSerienbriefe.WordVorlage FROM AdressenSerienbriefe ORDER BY AdressenSerienbriefe.ZeilenNr")
        ' The dropdown is 375 pixels wider than the combo, room for the 350-pixel WordVorlage
        ' column plus 25; a 200-pixel combo gets a 575-pixel dropdown.
        Me.cmbSerienbriefVorlage.DropDownWidth = cmbSerienbriefVorlage.Width + 350 + 25

        cmbSerienbriefVorlage.DisplayMember = "Bezeichnung"
        cmbSerienbriefVorlage.ValueMember = "WordVorlage"

        LoadLastSelectedSerienbrief()
    End Sub

    ''' <summary>
    ''' The grid is built from the cached table, with the Bezeichnung column as wide as the combo
    ''' and the WordVorlage column 350 pixels.
    ''' </summary>
    Private Sub cmbSerienbriefVorlage_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Quatero.Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbSerienbriefVorlage.EvrovanDataGridViewJustInTimeComboCtl_Load
        If Not m_SerienbriefVorlageDataTable Is Nothing Then
            JITDataGridView.DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_SerienbriefVorlageDataTable)

            JITDataGridView.Columns.Item("Bezeichnung").Width = (cmbSerienbriefVorlage.Width)
            JITDataGridView.Columns.Item("WordVorlage").Width = 350
        End If

    End Sub

    ''' <summary>
    ''' A non-empty shared UserVorlageText takes precedence over the registry. It is matched against
    ''' Bezeichnung, with NULL compared as empty and single quotes doubled so the literal stays
    ''' intact. The first matching WordVorlage becomes the value. The property is then cleared, so
    ''' later openings fall back to the registry.
    ''' </summary>
    Private Sub LoadLastSelectedSerienbrief()
        If Not m_KDStapelOption Is Nothing Then
            If UtilString.IsStringLeer(UserVorlageText) Then
                cmbSerienbriefVorlage.EvrovanJITSelectedValue = RegistryStr.GetSetting(RegistrySection.Registry_Kundendienst, "KDStapelSelValSerienbriefVorlage")
                cmbSerienbriefVorlage.EvrovanJITSelectedText = RegistryStr.GetSetting(RegistrySection.Registry_Kundendienst, "KDStapelSelTextSerienbriefVorlage")

            Else
                cmbSerienbriefVorlage.EvrovanJITSelectedValue = UtilString.NZ(KDConnect.SqlConnector.GetOneValue("SELECT TOP 1 WordVorlage FROM AdressenSerienbriefe WHERE isnull(Bezeichnung,'')='" & Replace(UserVorlageText, "'", "''") & "'"))
                cmbSerienbriefVorlage.EvrovanJITSelectedText = UserVorlageText
                UserVorlageText = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Value and text are stored separately because LoadLastSelectedSerienbrief restores both
    ''' fields independently.
    ''' </summary>
    Private Sub SaveLastSelectedSerienbrief()
        If Not m_KDStapelOption Is Nothing Then
            RegistryStr.SaveSetting(RegistrySection.Registry_Kundendienst, "KDStapelSelValSerienbriefVorlage", UtilString.NZ(cmbSerienbriefVorlage.EvrovanJITSelectedValue))
            RegistryStr.SaveSetting(RegistrySection.Registry_Kundendienst, "KDStapelSelTextSerienbriefVorlage", UtilString.NZ(cmbSerienbriefVorlage.EvrovanJITSelectedText))
        End If
    End Sub

    ''' <summary>
    ''' After the template editor closes, the table is re-queried and the dropdown reset, so the
    ''' grid is rebuilt with the changed rows.
    ''' </summary>
    Private Sub btnVorgabewerte_Vorlagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorgabewerte_Vorlagen.Click
        VorgabeApp.OpenVorgabewerte("Adressen", "Serienbriefe", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        LoadcmbSerienbriefVorlage()
        cmbSerienbriefVorlage.ResetDropDown()
    End Sub


    ''' <summary>
    ''' Order matters here: validate the template, check Word, save the filter, load the batch,
    ''' write the address file, merge, and only then update due dates and hand the batch to Regie.
    ''' </summary>
    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Dim Sortierung As KDDruckProviderBasis.DruckSortierung


        ' The template file path (ValueMember WordVorlage) is required; the displayed text alone
        ' is not enough.
        If UtilString.IsStringLeer(cmbSerienbriefVorlage.EvrovanJITSelectedValue) Then
            MsgBox("Bitte Vorlage auswählen!", MsgBoxStyle.Exclamation, "Hinweis")
            cmbSerienbriefVorlage.Focus()
            Exit Sub
        End If

        Dim word As New WordCon
        ' If the Word check fails, printing stops before any data is touched.
        If Not word.CheckWord() Then
            Exit Sub
        End If

        ' This dereferences the batch option without a check, so the form must have been opened
        ' through SetAnsicht or given the property.
        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()


        Me.Cursor = Cursors.WaitCursor

        Dim AktuelleKDStapelErstellOption As KDStapelProvider.KDStapelErstellenOption = GetAktuelleStapelErstellOption()

        Sortierung = GetSortierung()
        ' The batch is loaded into the Word table with the preview's creation option and sort
        ' order before the address file is written.
        KDConnect.KD_StapelInWordTabelleLaden(AktuelleKDStapelErstellOption, Sortierung)
        Dim adrWordProv As New AdrWordProvider

        'Load adresses in wordtemplate
        Dim strFile As String = adrWordProv.AdressenDateiSchreiben()
        ' No file means nothing to merge; the cursor is restored here because the normal reset
        ' further down is skipped.
        If strFile Is Nothing Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        Dim strVorlage As String = UtilString.NZ(cmbSerienbriefVorlage.EvrovanJITSelectedValue)
        Dim WordAufbereitungOK As Boolean = adrWordProv.AdressenWordverarbeiten(strFile, strVorlage)

        Me.Cursor = Cursors.Default

        ' Due dates, the Regie transfer and the refresh happen only after a successful merge, so a
        ' failed merge leaves the batch unchanged.
        If WordAufbereitungOK Then
            KDConnect.KD_StapelFälligkeitenHochsetzen(AktuelleKDStapelErstellOption, True)

            'Übertragung an regie
            Dim RegieProv As New KDRegieProvider
            RegieProv.KD_StapelAnRegieÜbergeben(AktuelleKDStapelErstellOption, True, KDRegieÜbergabeParameter.KalkulationsArt.Undefiniert)

            'Anzeige aktualisieren 
            StapelShowData()

            If Not adrWordProv.WordApp Is Nothing Then
                'Word in den Vordergrund
                adrWordProv.WordApp.Activate()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The sort order comes from the preview subform; if any link in the chain is missing or the
    ''' subform is another type, Nothing is returned.
    ''' </summary>
    Private Function GetSortierung() As KDDruckProviderBasis.DruckSortierung
        If Not m_KDStapelOption Is Nothing _
             AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing _
             AndAlso Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then

            Dim KDStapelEingrVorschau As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not KDStapelEingrVorschau Is Nothing Then
                Return KDStapelEingrVorschau.GetDruckSortierung()
            End If

        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Same lookup chain as GetSortierung, returning the preview's current batch creation option or
    ''' Nothing.
    ''' </summary>
    Private Function GetAktuelleStapelErstellOption() As KDStapelProvider.KDStapelErstellenOption
        If Not m_KDStapelOption Is Nothing _
             AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing _
             AndAlso Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then

            Dim KDStapelEingrVorschau As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not KDStapelEingrVorschau Is Nothing Then
                Return KDStapelEingrVorschau.StapelErstellOption
            End If

        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Reloads the preview with ShowData(True) so the raised due dates and the transfer become
    ''' visible.
    ''' </summary>
    Private Sub StapelShowData()
        If Not m_KDStapelOption Is Nothing _
             AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing _
             AndAlso Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then

            Dim KDStapelEingrVorschau As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not KDStapelEingrVorschau Is Nothing Then
                KDStapelEingrVorschau.ShowData(True)
            End If

        End If
    End Sub


#End Region

#Region "Public Properties"
    ''' <summary>
    ''' Setting the property only stores the option; unlike SetAnsicht it does not load the template
    ''' combo.
    ''' </summary>
    Public Property KDStapelOption() As KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal value As KDStapelOption)
            m_KDStapelOption = value
        End Set
    End Property
#End Region

End Class

''' <summary>
''' basiert aus KDRegieProvider
''' </summary>
Public Class KDRegieProvider
    Inherits KDRegieProviderBasis

    ''' <summary>
    ''' Druck von Aufträgen, die nicht integriert sind
    ''' </summary>
    ''' <param name="VorgangParams"></param>
    ''' <param name="Vorschau"></param>
    ''' <param name="VorlageNr"></param>
    Public Function KD_RegieArbeitsauftragDrucken(ByVal VorgangParams As VorgangDruckParameter, ByVal Vorschau As Boolean, ByVal VorlageNr As Integer) As Boolean
        ' Without an order number there is nothing to print, so False is returned before any
        ' assembly is loaded.
        If VorgangParams Is Nothing OrElse UtilString.IsStringLeer(VorgangParams.VorgangsNr) Then
            Return False
        End If

        ' The print provider is created at runtime from an assembly by name and file path. TryCast
        ' means an instance of the wrong type leads to the False branch rather than an exception.
        Dim DruckProvider As New Datentypen.ClassLoader("Quatero.ABA_Online, Version=1.0.0.0, Culture=neutral, PublicKeyToken=ed4c5324be729b19", "C:\quatero.net\DLLs\Quatero.ABA_Online.dll", "Quatero.ABA_Online.Drucken")
        Dim RegieDruckProvider As RegieDaten.IRegieDruckProvider = TryCast(DruckProvider.GetInctance(VorgangParams.VorgangsNr, Vorschau), RegieDaten.IRegieDruckProvider)

        If Not RegieDruckProvider Is Nothing Then
            ' Template number, reprinting of printed orders, no posting, prices shown and billing
            ' address printed are fixed settings for this print run.
            RegieDruckProvider.DruckVorlage = VorlageNr
            RegieDruckProvider.GedruckteDrucken = True
            RegieDruckProvider.MitBuchung = False
            RegieDruckProvider.PreiseAnzeigen = True
            RegieDruckProvider.RechnungsAdresseDrucken = True

            ' A fresh special-variables object must exist before the checklist fields below are
            ' assigned on it.
            RegieDruckProvider.DruckSpezialVariablen = New Global.quatero.Druckengine.Interfaces.clsRegieSpezialDruckvariablen

            Dim DruckProv As New KDDruckProvider
            Dim CDDB As KDDruckProvider.ChecklisteDruckDatenBlock

            'Checkliste vom erfassten Aufrag (LieferantenID)
            CDDB = DruckProv.GetChecklisteDruckDatenBlock(VorgangParams.AnlageID, VorgangParams.ChecklistenID)
            ' The standard checklist of the recorded order is selected by AnlageID and
            ' ChecklistenID.
            RegieDruckProvider.DruckSpezialVariablen.ChecklisteBezeichnung = CDDB.ChecklistenBezeichnung
            RegieDruckProvider.DruckSpezialVariablen.ChecklisteHTMLTab = CDDB.HtmlTableBlock

            'Individuelle Checkliste vom erfassten Aufrag (LieferantenID=0)
            CDDB = DruckProv.GetIndividuelleChecklisteDruckDatenBlock(VorgangParams.AnlageID, 0)
            ' The individual checklist is fetched with 0 as the second argument, as its comment
            ' above states for LieferantenID.
            RegieDruckProvider.DruckSpezialVariablen.ChecklisteIndividuellBezeichnung = CDDB.ChecklistenBezeichnung
            RegieDruckProvider.DruckSpezialVariablen.ChecklisteIndividuellHTMLTab = CDDB.HtmlTableBlock

            RegieDruckProvider.KleinteileDrucken()

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reads the Art column of KleinteilKopf for the order number and converts it to RegieArten;
    ''' single quotes are doubled in the criterion.
    ''' </summary>
    Public Shared Shadows Function GetVorgangArt(ByVal VorgangsNr As String) As RegieDaten.RegieAuftrag.RegieArten
        Return CType(UtilInt.NZ(KDConnect.SqlConnector.DLookUp("Art", "KleinteilKopf", "Nummer='" & Replace(VorgangsNr, "'", "''") & "'")), RegieDaten.RegieAuftrag.RegieArten)
    End Function

    Public Shared Shadows Function GetVorgangKalkulationsArt(ByVal VorgangsNr As String) As String
        ' Same lookup as GetVorgangArt, returning KalkulationsArt as a string through
        ' UtilString.NZ.
        Return UtilString.NZ(KDConnect.SqlConnector.DLookUp("KalkulationsArt", "KleinteilKopf", "Nummer='" & Replace(VorgangsNr, "'", "''") & "'"))
    End Function

    ''' <summary>
    ''' Counts LaufendeNummer entries in KleinteilElemente whose KopfNummer equals the order number.
    ''' </summary>
    Public Overloads Shared Function GetVorgangAnzahlPositionen(ByVal VorgangsNr As String) As Integer
        Return UtilInt.NZ(KDConnect.SqlConnector.DCount("LaufendeNummer", "KleinteilElemente", "KopfNummer='" & Replace(VorgangsNr, "'", "''") & "'"))
    End Function

    ''' <summary>
    ''' Input for KD_RegieArbeitsauftragDrucken: VorgangsNr must be non-empty, and AnlageID and
    ''' ChecklistenID feed the checklist lookups.
    ''' </summary>
    Public Class VorgangDruckParameter
        Public Property VorgangsNr As String
        Public Property AnlageID As Integer
        Public Property ChecklistenID As Integer

    End Class
End Class
