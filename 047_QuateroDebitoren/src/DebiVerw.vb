''' <summary>
''' Hosts the debtor module as one window that shows a single sub-view at a time inside
''' panelFormHolder. Toolbar buttons and the batch drop-down menu choose a DebiVerwAnsicht, and
''' LoadAnsicht swaps in the matching subform and checks the matching button. The batch entries
''' first go through OpenStapelverarbeitung, which stores a DebiFilter in m_dFilter for the batch
''' subform to receive. A shared field keeps one instance for Create to hand out, and FormClosed
''' clears that field and the overview's search filter.
''' </summary>
Public Class DebiVerw
    Inherits Basis.Forms.EvrovanForm
    Implements FiBu.FiBuConnect.IDebiVerwBase

#Region " ... enums ... "
    ''' <summary>
    ''' Chooses how OpenStapelverarbeitung gets its filter. Generieren asks the user through a
    ''' dialog, LetzteAuswahl reuses the stored m_dFilter, and every other value builds a fresh
    ''' preset DebiFilter.
    ''' </summary>
    Private Enum StapelFilter
        Generieren
        OhneBankeinzug
        MitBankeinzug
        AlleRechnungen
        RechnungenMahngebührOffen
        MahnfähigeRechnungen
        LetzteAuswahl
        AlleMahnstufeDrei
    End Enum
#End Region

#Region "private Member"
    ''' <summary>
    ''' Create and CreateNeuÖffnen set this field and FormClosed sets it back to Nothing, so Create
    ''' builds a new window after the old one is closed.
    ''' </summary>
    Private Shared m_DebiVerw As DebiVerw 'Hält Referenz auf single-instance 

    ''' <summary>
    ''' Value returned by Ansicht. LoadAnsicht does not write it, so the button handlers and
    ''' OpenStapelverarbeitung set it before they call LoadAnsicht.
    ''' </summary>
    Private m_Ansicht As DebiVerwAnsicht = DebiVerwAnsicht.Debitorübersicht
    ''' <summary>
    ''' Nothing until the first batch selection. It is kept across view changes so that
    ''' LetzteAuswahl can pass the same filter to a new batch subform.
    ''' </summary>
    Private m_dFilter As DebiFilter

#End Region



#Region "Creator/Konstruktoren"

    ''' <summary>
    ''' Get Defa-Instance
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function Create() As DebiVerw
        ' The disposed check is needed because a closed form still referenced here cannot be shown
        ' again, so a new one is built instead.
        If m_DebiVerw Is Nothing OrElse m_DebiVerw.IsDisposed Then
            m_DebiVerw = New DebiVerw
        End If
        Return m_DebiVerw
    End Function


    ''' <summary>
    ''' Get Defa-Instance
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function CreateNeuÖffnen() As DebiVerw
        ' Always creates a new window and overwrites the shared reference, even when an earlier
        ' instance is still open.
        m_DebiVerw = New DebiVerw
        Return m_DebiVerw
    End Function

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        '-- Form-Versions-Titel ergänzen -- 2011.02.09 -- 03:25
        Me.Text = Me.Text & " - Version vom " & Basis.App.Globals.VersionDatum

    End Sub

#End Region

#Region "Form Events"

    Private Sub DebiVerw_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The overview is loaded before the two data checks run, so it is already in the panel
        ' when they execute.
        LoadAnsicht(DebiVerwAnsicht.Debitorübersicht)
        DebiConnect.CheckFehlerhafteSätze()
        DebiConnect.Debitoren_CheckFälligeSicherheiten()
    End Sub

    Private Sub DebiVerw_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Other forms of the Debitoren module are closed first, then the hosted subform is closed.
        Basis.App.CloseForms(Basis.FormsCore.EvrovanFormModul.Debitoren)
        If Me.panelFormHolder.SubForm IsNot Nothing Then
            ' Any error while closing the subform is ignored so the reset of the shared state
            ' below still runs.
            Try
                Me.panelFormHolder.SubForm.Close()
            Catch ex As Exception
            End Try
        End If
        ' Clearing both shared values makes the next Create build a fresh window and lets a new
        ' overview start without the previous search.
        m_DebiVerw = Nothing
        Debiuebersicht.SuchFilter = Nothing

    End Sub

    Private Sub DebiVerw_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Select Case Ansicht
            Case DebiVerwAnsicht.Stapelverarbeitung
        End Select
    End Sub

#End Region

#Region "Menübutton Click & Menue Drop Down Click Events"
#Region " button click (*__return Ansicht) "

    Private Sub btnDebiubersicht_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDebiubersicht.Click
        m_Ansicht = DebiVerwAnsicht.Debitorübersicht
        LoadAnsicht(DebiVerwAnsicht.Debitorübersicht)
    End Sub

    Private Sub btnStapelverarbeitung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStapelverarbeitung.Click
        ' This button skips the dialog and replaces any stored filter with the all-invoices
        ' preset.
        OpenStapelverarbeitung(StapelFilter.AlleRechnungen)
    End Sub
#End Region

#Region " StapelMenü "


    Private Sub btnStapelMenue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStapelMenue.Click
        ' LetzteAuswahl is enabled only once a filter has been stored, because that option passes
        ' m_dFilter to the batch view unchanged.
        If m_dFilter Is Nothing Then
            Me.btnStapelMenue.DropDownItems("mItem_StapelLetzteAuswahl").Enabled = False
        Else
            Me.btnStapelMenue.DropDownItems("mItem_StapelLetzteAuswahl").Enabled = True
        End If
    End Sub

    Private Sub mItem_StapelDetailAuswahl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelDetailAuswahl.Click
        OpenStapelverarbeitung(StapelFilter.Generieren)
    End Sub

    Private Sub mItem_StapelLetzteAuswahl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelLetzteAuswahl.Click
        OpenStapelverarbeitung(StapelFilter.LetzteAuswahl)
    End Sub

    Private Sub mItem_StapelAlleMahnstufe3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelAlleMahnstufe3.Click
        OpenStapelverarbeitung(StapelFilter.AlleMahnstufeDrei)
    End Sub

    Private Sub mItem_StapelMahnfähigeRechnungen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelMahnfähigeRechnungen.Click
        OpenStapelverarbeitung(StapelFilter.MahnfähigeRechnungen)
    End Sub
    ''' <summary>
    ''' Stapel Mahngebühr Offen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mItem_StapelMahngebührenOffen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelMahngebührenOffen.Click
        OpenStapelverarbeitung(StapelFilter.RechnungenMahngebührOffen)
    End Sub

    Private Sub mItem_StapelAlleRechnungen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelAlleRechnungen.Click
        OpenStapelverarbeitung(StapelFilter.AlleRechnungen)
    End Sub

    Private Sub mItem_StapelMitBankeinzug_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelMitBankeinzug.Click
        OpenStapelverarbeitung(StapelFilter.MitBankeinzug)
    End Sub

    Private Sub mItem_StapelOhneBankeinzug_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mItem_StapelOhneBankeinzug.Click
        OpenStapelverarbeitung(StapelFilter.OhneBankeinzug)
    End Sub
#End Region

#Region "Button Click Rest "
    Private Sub btnListenDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnListenDrucken.Click
        m_Ansicht = DebiVerwAnsicht.ListenDrucken
        LoadAnsicht(DebiVerwAnsicht.ListenDrucken)
    End Sub

    Private Sub btnSicherheitenVerwaltung_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSicherheitenVerwaltung.Click
        m_Ansicht = DebiVerwAnsicht.SicherheitenVerwaltung
        LoadAnsicht(DebiVerwAnsicht.SicherheitenVerwaltung)
    End Sub

    Private Sub btnGutschriftenverw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGutschriftenverw.Click
        m_Ansicht = DebiVerwAnsicht.GutschriftenVerwaltung
        LoadAnsicht(DebiVerwAnsicht.GutschriftenVerwaltung)
    End Sub

    Private Sub btnFiBuExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFiBuExport.Click
        m_Ansicht = DebiVerwAnsicht.FiBuExport
        LoadAnsicht(DebiVerwAnsicht.FiBuExport)
    End Sub

    Private Sub btnGoBD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGoBD.Click
        m_Ansicht = DebiVerwAnsicht.GoBDFestschreiben
        LoadAnsicht(DebiVerwAnsicht.GoBDFestschreiben)
    End Sub

    Private Sub btnEinstellungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEinstellungen.Click
        DebiConnect.OpenEinstellungen()
    End Sub
#End Region

#End Region

#Region "Öffentliche Methoden"

    ''' <summary>
    ''' RechNr is used only for the overview and StapelverarbeitungNeuLaden only for the batch view;
    ''' every other view ignores both parameters.
    ''' </summary>
    Public Sub LoadAnsicht(ByVal Ansicht As Debitoren.DebiVerwAnsicht, _
                          Optional ByVal RechNr As String = Nothing, _
                          Optional ByVal StapelverarbeitungNeuLaden As Boolean = True)

        ' Every button is unchecked first, so after the Select below only the button of the
        ' requested view is checked.
        Me.btnDebiubersicht.Checked = False
        Me.btnStapelverarbeitung.Checked = False
        Me.btnListenDrucken.Checked = False
        Me.btnSicherheitenVerwaltung.Checked = False
        Me.btnGutschriftenverw.Checked = False
        Me.btnFiBuExport.Checked = False
        Me.btnGoBD.Checked = False

        Select Case Ansicht
            Case Debitoren.DebiVerwAnsicht.Debitorübersicht
                Me.btnDebiubersicht.Checked = True
                ' The overview is reused when it is already shown. Without RechNr it only reloads
                ' through ShowData, and with RechNr it jumps through ShowRechnung. A new
                ' Debiuebersicht is built only when the panel is empty or holds another view. For
                ' example, ShowDebitor with an invoice number while the overview is open calls
                ' ShowRechnung on the existing instance.
                If Me.panelFormHolder.SubForm Is Nothing OrElse TypeOf Me.panelFormHolder.SubForm Is Debiuebersicht = False Then
                    Me.panelFormHolder.SubForm = New Debiuebersicht(RechNr)
                ElseIf TypeOf Me.panelFormHolder.SubForm Is Debiuebersicht And RechNr Is Nothing Then
                    DirectCast(Me.panelFormHolder.SubForm, Debiuebersicht).ShowData()
                Else
                    DirectCast(Me.panelFormHolder.SubForm, Debiuebersicht).ShowRechnung(RechNr)
                End If
            Case Debitoren.DebiVerwAnsicht.Stapelverarbeitung
                Me.btnStapelverarbeitung.Checked = True
                ' Unlike the overview, this view and the ones below are rebuilt on every call,
                ' even when the same view is already shown.
                Me.panelFormHolder.SubForm = New DebiVerwStapelverarbeitung(m_dFilter, StapelverarbeitungNeuLaden)
            Case Debitoren.DebiVerwAnsicht.ListenDrucken
                Me.btnListenDrucken.Checked = True
                Me.panelFormHolder.SubForm = New DebiVerwDruck()
            Case Debitoren.DebiVerwAnsicht.SicherheitenVerwaltung
                Me.btnSicherheitenVerwaltung.Checked = True
                ' The securities view always opens with type Gewährleistung and art Alle.
                Me.panelFormHolder.SubForm = New Debitoren.DebiVerwSicherheiten(DebiVerwSicherheiten.SicherheitTyp.Gewährleistung, DebiVerwSicherheiten.SicherheitArt.Alle)
            Case Debitoren.DebiVerwAnsicht.GutschriftenVerwaltung
                Me.btnGutschriftenverw.Checked = True
                Me.panelFormHolder.SubForm = New DebiVerwGutschriftenVerw
            Case Debitoren.DebiVerwAnsicht.FiBuExport
                Me.btnFiBuExport.Checked = True
                ' FiBu export and GoBD use the same FiBuExportEingrenzung class and differ only in
                ' the window mode passed in.
                Me.panelFormHolder.SubForm = New FiBu.FiBuExportEingrenzung(FiBu.FiBuExportFilter.ModulOption.Debitoren, FiBu.FiBuExportFensterModus.FiBuExport)
            Case Debitoren.DebiVerwAnsicht.GoBDFestschreiben
                Me.btnGoBD.Checked = True
                Me.panelFormHolder.SubForm = New FiBu.FiBuExportEingrenzung(FiBu.FiBuExportFilter.ModulOption.Debitoren, FiBu.FiBuExportFensterModus.GoBDFestschreiben)
        End Select
    End Sub


    ''' <summary>
    ''' Entry point through the interface for other modules. It opens the overview at the given
    ''' invoice number but leaves m_Ansicht unchanged.
    ''' </summary>
    Public Sub ShowDebitor(ByVal RechNr As String) Implements FiBu.FiBuConnect.IDebiVerwBase.ShowDebitor
        LoadAnsicht(DebiVerwAnsicht.Debitorübersicht, RechNr)
    End Sub

#End Region
#Region "Öffentliche Properties"

    Public ReadOnly Property Ansicht() As DebiVerwAnsicht
        Get
            Return m_Ansicht
        End Get
    End Property

    Public ReadOnly Property IsVisible() As Boolean Implements FiBu.FiBuConnect.IDebiVerwBase.IsVisible
        Get
            Return Visible
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Sets m_Dfilter according to filterOpt and opens the batch view only when the result is OK.
    ''' The wait cursor stays set from here until the end of the method.
    ''' </summary>
    Private Sub OpenStapelverarbeitung(ByVal filterOpt As StapelFilter)

        Dim Ergebnis As DialogResult
        Dim neuLaden As Boolean = True
        Cursor = Cursors.WaitCursor
        Select Case filterOpt
            Case StapelFilter.Generieren
                Dim frmStapellEingrenzung As New DebiVerwStapelEingrenzung
                Ergebnis = frmStapellEingrenzung.ShowDialog()
                ' The filter is read from the dialog whatever the dialog result was, so m_dFilter
                ' is replaced even when the view is not loaded afterwards.
                m_dFilter = frmStapellEingrenzung.GetFilter()
            Case StapelFilter.OhneBankeinzug
                Ergebnis = DialogResult.OK
                ' Each preset starts from a new DebiFilter, so settings from an earlier selection
                ' do not carry over; only the properties named in the case are set.
                m_dFilter = New DebiFilter()
                m_dFilter.Bankeinzug = DebiFilterBankeinzug.OhneBankzeinzug
            Case StapelFilter.MitBankeinzug
                Ergebnis = DialogResult.OK
                m_dFilter = New DebiFilter()
                m_dFilter.Bankeinzug = DebiFilterBankeinzug.MitBankeinzug
            Case StapelFilter.AlleRechnungen
                Ergebnis = DialogResult.OK
                m_dFilter = New DebiFilter()
                m_dFilter.Bankeinzug = DebiFilterBankeinzug.Alle
            Case StapelFilter.AlleMahnstufeDrei
                Ergebnis = DialogResult.OK
                m_dFilter = New DebiFilter()
                m_dFilter.Bankeinzug = DebiFilterBankeinzug.Alle
                ' Third dunning level is combined with Bankeinzug Alle, so both payment kinds are
                ' included.
                m_dFilter.MahnstufenOption = DebiFilterMahnstufeOption.DritteMahnung
            Case StapelFilter.MahnfähigeRechnungen
                Ergebnis = DialogResult.OK
                m_dFilter = New DebiFilter()
                m_dFilter.Mahnfägig = DebiFilterMahnfähig.Mahnfähige
            Case StapelFilter.RechnungenMahngebührOffen
                Ergebnis = DialogResult.OK
                m_dFilter = New DebiFilter()
                m_dFilter.Mahnfägig = DebiFilterMahnfähig.MahngebührenOffen
            ' m_dFilter is left untouched here, and neuLaden False is handed to the batch subform
            ' together with the stored filter.
            Case StapelFilter.LetzteAuswahl 'no dialog
                Ergebnis = DialogResult.OK
                neuLaden = False
        End Select

        If Ergebnis = DialogResult.OK Then
            ' m_Ansicht has to be set here because LoadAnsicht does not set it.
            m_Ansicht = DebiVerwAnsicht.Stapelverarbeitung
            LoadAnsicht(DebiVerwAnsicht.Stapelverarbeitung, , neuLaden)
        End If
        Cursor = Cursors.Default


    End Sub

    Private Sub btnStapelMenue_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStapelMenue.DropDownClosed
        ' Repaints the window once the batch drop-down has closed.
        Me.Refresh()
    End Sub
End Class
