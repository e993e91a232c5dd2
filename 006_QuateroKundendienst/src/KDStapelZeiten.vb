' Books the maintenance flat rates of the current batch to cost tracking under a chosen cost
' centre. SetAnsicht fills the cost-centre combo from the Kostenstellen table. The last selection
' is restored from the registry, or taken from a text handed over via
' KDStapelSerienbrief.UserVorlageText, and it is written back when the form closes. On booking,
' the batch positions are fetched with the options of the preview subform in the parent form, and
' each row becomes one AddBuchungAusKundendienst call, with the count reported at the end.
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Registry

Public Class KDStapelZeiten
    Implements IKDStapelForm

    Public Shared Property UserVorlageText() As String
        Get
            Return m_UserVorlageText
        End Get
        Set(ByVal value As String)
            m_UserVorlageText = value
        End Set
    End Property
    Private Shared m_UserVorlageText As String = Nothing
    ''' <summary>
    ''' Cost-centre rows with KST and Bezeichnung, kept for the combo's just-in-time grid; stays
    ''' Nothing until LoadcmbKST runs.
    ''' </summary>
    Private m_KSTVorlageDataTable As DataTable

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub KDStapelZeiten_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Persists the combo selection so the next open can restore it.
        Me.SaveLastSelectedKST()
    End Sub

    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht

        m_KDStapelOption = nKDStapelOption

        LoadFormular()

    End Sub

    Private m_KDStapelOption As KDStapelOption

    Private Sub LoadFormular()

        LoadcmbKST()

    End Sub


    Private Sub LoadcmbKST()
        ' DISTINCT drops duplicate cost-centre/description pairs; the table is only stored here
        ' and bound later when the combo's grid loads.
        m_KSTVorlageDataTable = SqlConnect.GetData("SELECT DISTINCT Kostenstellen.KostenStelle AS KST, Kostenstellen.Bezeichnung FROM Kostenstellen")

        ' Listenbreite, in der Grid-Zelle muss immer vorher die gesamte Liste beim ersten Mal geladen sein, sonst haut Grid alles links ab!!
        cmbKST.DropDownWidth = cmbKST.Width + 250 + 25

        ' Display and value both use the KST column, so the selected text and value are both the
        ' cost-centre code.
        cmbKST.DisplayMember = "KST"
        cmbKST.ValueMember = "KST"

        LoadLastSelectedKST()

    End Sub

    Private Sub cmbKST_EvrovanDataGridViewJustInTimeComboCtl_Load(ByVal JITDataGridView As Controls.EvrovanDataGridViewJustInTimeComboCtl) Handles cmbKST.EvrovanDataGridViewJustInTimeComboCtl_Load

        ' Leaves the grid unbound when the table has not been loaded yet.
        If m_KSTVorlageDataTable Is Nothing Then Exit Sub

        Dim JITDataSource As New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_KSTVorlageDataTable)
        JITDataGridView.DataSourceJITDataTable = JITDataSource

        With JITDataGridView
            ' Widths match the drop-down width set in LoadcmbKST: a combo 120 wide gives a
            ' 395-wide list holding a 120 KST column plus the 250 Bezeichnung column, leaving 25
            ' spare.
            .Columns("KST").Width = cmbKST.Width
            .Columns("Bezeichnung").Width = 250
        End With

    End Sub

    Private Sub LoadLastSelectedKST()

        If Not m_KDStapelOption Is Nothing Then

            ' An empty handed-over text means a normal open, so the selection comes from the
            ' registry keys that SaveLastSelectedKST writes.
            If UtilString.IsStringLeer(KDStapelSerienbrief.UserVorlageText) Then

                cmbKST.EvrovanJITSelectedValue = RegistryStr.GetSetting(RegistrySection.KDStapel, "KDStapelSelValKSTAuswahl")
                cmbKST.EvrovanJITSelectedText = RegistryStr.GetSetting(RegistrySection.KDStapel, "KDStapelSelTextKSTAuswahl")


            Else ' Aufgerufen über Verknüpfung (aber nur beim einmaligen Aufruf, danach sonst immer von VB), dann Initialiser verwenden

                cmbKST.EvrovanJITSelectedValue = KDStapelSerienbrief.UserVorlageText
                cmbKST.EvrovanJITSelectedText = KDStapelSerienbrief.UserVorlageText

                ' Cleared after use so only the first open takes the handed-over value; later
                ' opens fall back to the registry.
                KDStapelSerienbrief.UserVorlageText = Nothing

            End If

        End If
    End Sub

    Private Sub SaveLastSelectedKST()

        ' Skipped when SetAnsicht never supplied an option, matching the guard in
        ' LoadLastSelectedKST.
        If Not m_KDStapelOption Is Nothing Then
            RegistryStr.SaveSetting(Quatero.Basis.Registry.RegistrySection.KDStapel, "KDStapelSelValKSTAuswahl", UtilString.NZ(cmbKST.EvrovanJITSelectedValue))
            RegistryStr.SaveSetting(Quatero.Basis.Registry.RegistrySection.KDStapel, "KDStapelSelTextKSTAuswahl", UtilString.NZ(cmbKST.EvrovanJITSelectedText))

        End If

    End Sub

    Private Sub btnZeitenBuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZeitenBuchen.Click
        ' The selected text is used as the cost centre; since display and value members are both
        ' KST, it carries the code.
        Dim vKST As String = UtilString.NZ(cmbKST.EvrovanJITSelectedText)
        Dim vAnzahlBuchungen As Integer

        If UtilString.IsStringLeer(vKST) Then
            MsgBox("Bitte wählen Sie eine Kostenstelle aus!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Kundendienst Einsätze/Zeiten")
            Exit Sub
        End If

        If EvrovanMsgBox.Show("Die Wartungspauschalen an die Kostenüberwachung übergeben?",
                           EvrovanMsgBoxStyle.ButtonYesNo, "Übergeben", "Abbrechen", "Kundendienst Einsätze/Zeiten") <> EvrovanMsgBoxResult.EvrovanYes Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' (1) Hole alle Pauschalen-Daten
        Dim KunDiPauschalenDT As DataTable = KDConnect.KD_GetArbeitsaufträgeStapelPositionen(GetAktuelleStapelErstellOption(), True)

        ' With no positions nothing is booked, and the closing message reports 0.
        If Not KunDiPauschalenDT Is Nothing Then

            Dim StoredProcedures As New KostenüberwachungAufrufStoredProcs
            ' One stored-procedure object and connection serve every row of the loop.
            StoredProcedures.Connection = KDConnect.SqlConnector.GetSqlCon


            For Each DR As DataRow In KunDiPauschalenDT.Rows

                Dim vHKZ As String = CType(DR.Item("HKZ"), String)
                Dim vBestellNummer As String = CType(DR.Item("BestellNummer"), String)
                Dim UVP As Double = UtilDouble.NZ(DR.Item("VK"))

                Dim vArtikelSuchSatz As ArtikelSuchSatz = KDConnect.ArtikelSuchen(vHKZ, vBestellNummer)
                ' The short text is HKZ and order number, followed by the three article texts
                ' joined with line breaks, cut to at most 4000 characters.
                Dim emp_kurztext As String = UtilString.Left(UtilString.AnhaengenCRLF(vHKZ & " " & vBestellNummer,
                                                                UtilString.NZ(vArtikelSuchSatz.Text1),
                                                                UtilString.NZ(vArtikelSuchSatz.Text2),
                                                                UtilString.NZ(vArtikelSuchSatz.Text3)), 4000)

                ' A VK of 0 falls back to the article's Brutto price, and the price is then passed
                ' negated: VK 0 with Brutto 89.50 is booked as -89.50.
                If UVP = 0 Then UVP = UtilDouble.NZ(vArtikelSuchSatz.Brutto)

                ' Es darf kein / in der Kundendienst-Buchungsart stehen, sonst stimmen die Nummerierungen bei der Kostenüberwachung nicht!
                StoredProcedures.AddBuchungAusKundendienst(UtilString.NZ(DR.Item("AusstattungsNummer")), Date.Today, 2, vKST,
                                                           0, UVP * -1, UtilDouble.NZ(DR.Item("Menge")), emp_kurztext, "",
                                                           CByte(UtilInt.NZ(DR.Item("AdrGruppe"))),
                                                           UtilInt.NZ(DR.Item("AdrNummer")),
                                                           UtilInt.NZ(DR.Item("AusstattungsNummer")))
                ' Counts each booking call for the closing message.
                vAnzahlBuchungen = vAnzahlBuchungen + 1

            Next

        End If


        MsgBox(vAnzahlBuchungen & " Wartungspauschalen an die Kostenüberwachung übergeben.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Kundendienst Einsätze/Zeiten")

        Me.Cursor = Cursors.Default

    End Sub


    ' Ergibt aktuelle Stapeloptionen aus dem "StapelEingrVorschau"
    Private Function GetAktuelleStapelErstellOption() As KDStapelProvider.KDStapelErstellenOption
        ' Returns the options of the preview subform in the parent batch form. It returns the
        ' return type's default when the option, parent or subform is missing, or when the subform
        ' is not a KDStapelEingrVorschau, and KD_GetArbeitsaufträgeStapelPositionen then receives
        ' that default.
        If Not (m_KDStapelOption Is Nothing) AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing Then
            If Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then
                Dim vEingrVorschauForm As KDStapelEingrVorschau
                vEingrVorschauForm = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
                If Not vEingrVorschauForm Is Nothing Then
                    Return vEingrVorschauForm.StapelErstellOption()

                End If
            End If
        End If

    End Function


    Public Property KDStapelOption() As KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal value As KDStapelOption)
            m_KDStapelOption = value
        End Set
    End Property


End Class
