' Collects one debtor booking (booking account, counter-account, amount and remark) on a form
' whose controls are bound to a single new row of an empty DebiVerw_Buchungen table. The
' constructor fills the account lists, then prepares that row with defaults. The calling overview
' form later calls BuchungSpeichern with the invoice header data. It copies that data into the
' row, sets the amount's sign, saves the row, and then updates the invoice's external remark and
' print amount.
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.FiBu

Public Class DebiVerwBuchung
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Klassen-Declarationen"

    Private SqlRe As SqlConnectResult
    Private m_CallerForm As Debiuebersicht

#End Region

#Region "Konstruktoren"
    ''' <summary>
    ''' Create a new instance of DebiVerwBuchung
    ''' </summary>
    ''' <param name="CallerForm">Parent Form</param>
    Sub New(CallerForm As Debiuebersicht)

        InitializeComponent()
        Me.EvrovanFormTabWithEnterExcludeControls.Add(txtBemerkung)
        '''' Debug Mode
        Me.Debug_PrintControls = True
        m_CallerForm = CallerForm
        ' The combo boxes get their lists here, before LoadData binds them to the row.
        LadeFormular()
        LoadData()

    End Sub


#End Region

#Region "Buchung befüllen und speichern"
    Private Sub LadeFormular()

        ' Each account code is written twice in a row in the string passed on, and the resulting
        ' table is read through its Display and Value columns.
        cmbKontoEvrovan.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable(FiBuKonten.D_SCHLUSSRECHNUNG & ";" & _
                                                                             FiBuKonten.D_SCHLUSSRECHNUNG & ";" & _
                                                                             FiBuKonten.D_ABSCHLAGRECHNUNG & ";" & _
                                                                             FiBuKonten.D_ABSCHLAGRECHNUNG & ";" & _
                                                                             FiBuKonten.D_GUTSCHRIFT & ";" & _
                                                                             FiBuKonten.D_GUTSCHRIFT)
        cmbKontoEvrovan.DisplayMember = "Display"
        cmbKontoEvrovan.ValueMember = "Value"
        FiBuConnect.FiBuComboSetzenDebi(cmbGegenKonto)

    End Sub

    Private Sub LoadData()

        ' The condition 1=0 matches no rows, so the table arrives empty but with the columns
        ' needed for binding and saving.
        SqlRe = DebiConnect.SqlConnector.GetDataEdit("SELECT * FROM DebiVerw_Buchungen " &
                                         "WHERE 1=0")

        ' These defaults only reach the row because AddNew runs after them.
        SqlRe.DataTable.Columns("Bemerkung").DefaultValue = ""
        SqlRe.DataTable.Columns("KontoEvrovan").DefaultValue = FiBuKonten.D_SCHLUSSRECHNUNG
        SqlRe.DataTable.Columns("KontoFiBu").DefaultValue = FiBuKonten.GetDebitorFiBuKonto(DebitorEvrovanKonto.Schlussrechnung)
        SqlRe.DataTable.Columns("OPBerechnung").DefaultValue = True
        SqlRe.DataTable.Columns("FiBuGebucht").DefaultValue = False


        bsBuch.DataSource = SqlRe.DataTable

        ' Kopfdaten verknüpfen
        cmbKontoEvrovan.DataBindings.Add("SelectedValue", bsBuch, "KontoEvrovan")
        cmbGegenKonto.DataBindings.Add("SelectedText", bsBuch, "KontoFiBu")
        cmbGegenKonto.DataBindings.Add("Text", bsBuch, "KontoFiBu")
        ' Updates on every keystroke and shows the amount with two decimals, e.g. 1234.5 as
        ' 1,234.50 in a culture with those separators.
        txtBetrag.DataBindings.Add("Text", bsBuch, "Betrag", True, DataSourceUpdateMode.OnPropertyChanged, 0, "#,##0.00")
        txtBemerkung.DataBindings.Add("Text", bsBuch, "Bemerkung")

        ' This is the one row that BuchungSpeichern later reads as bsBuch.Current.
        bsBuch.AddNew()

    End Sub

    ''' <summary>
    ''' Save the InputValues to the Database TablNew is called from the CallerForm
    ''' </summary>
    ''' <param name="RechNr">Rechnungs Nr.</param>
    ''' <param name="KdNr">Kunde Nr.</param>
    ''' <param name="VorgNr">Vorgang Nr.</param>
    ''' <param name="RechDatum">Rechnungs Datum</param>
    ''' <param name="WKZ">Währungs Kennzeichen</param>
    ''' <returns>True if the Save was successful</returns>
    Public Function BuchungSpeichern(RechNr As String, KdNr As Integer, VorgNr As String, RechDatum As Date, WKZ As String) As Boolean

        Try
            'Kopfdaten in den Datensatz
            bsBuch.EndEdit()
            Dim BetragL As Double
            With CType(bsBuch.Current, DataRowView)
                .Item("RechNr") = RechNr
                .Item("KdNr") = KdNr
                .Item("VorgNr") = VorgNr
                .Item("Datum") = RechDatum
                ' Credit notes are stored positive and every other account negative, whatever sign
                ' was entered: 150 under Schlussrechnung becomes -150, and -150 under Gutschrift
                ' becomes 150.
                If cmbKontoEvrovan.Text = FiBuKonten.D_GUTSCHRIFT Then
                    BetragL = Math.Abs(.Item("Betrag"))
                Else
                    BetragL = Math.Abs(.Item("Betrag")) * -1
                End If
                .Item("Betrag") = BetragL
            End With

            SqlRe.DataTable = bsBuch.DataSource
            SqlRe.SaveChanges()

            ' Runs only after the row was saved. If this step or the next one throws, the booking
            ' stays saved but the method still returns False.
            Debitor.ExtBemerkungAnpassen(RechNr, txtExtBemerkung.Text)

            Debitor.DruckBetragEintragen(RechNr, BetragL, WKZ)

            Return True
        Catch ex As Exception
            MsgBox("Fehler beim speichern der Buchung!" & vbCrLf & ex.Message, vbCritical, "!!! Fehler !!!")
            Return False
        End Try

    End Function

#End Region

#Region "Ereignisse bei Verlassen"

    Private Sub txtBemerkung_Leave(sender As System.Object, e As System.EventArgs) Handles txtBemerkung.Leave
        ' Leaving the last field hands focus back to the calling form.
        m_CallerForm.btnFunktionen.Focus()
    End Sub

    Private Sub cmbKontoEvrovan_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles cmbKontoEvrovan.SelectedValueChanged
        cmbKontoEvrovan.SelectedText = cmbKontoEvrovan.Text
        ' Choosing a booking account fills in the matching debtor counter-account.
        cmbGegenKonto.Text = FiBuKonten.GetFiBuKonto(cmbKontoEvrovan.Text, FiBuKontenModul.Debitor)
    End Sub

    Private Sub txtBetrag_Leave(sender As System.Object, e As System.EventArgs) Handles txtBetrag.Leave
        txtBetrag.Text = Datentypen.UtilDouble.NZ(txtBetrag.Text)
    End Sub

#End Region

End Class
