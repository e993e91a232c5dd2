' Shows a filterable list of logbook notes (AdressenLogbuch) with the summed duration in hours,
' optionally for one customer. The constructor takes the address and prepares the filter controls.
' The filter controls, the toolbar button, the customer number box and the form's Shown event all
' funnel into LoadData. LoadData builds one WHERE clause that is shared by the row query and the
' duration query, so the grid and the hours total always cover the same rows.
Imports System.Threading
Imports Quatero.Controls
Imports Quatero.Adressen.Allgemein
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Public Class AdrDetailsNotizenSupportStatistik
Inherits EvrovanForm

    Private m_Adresse As Adresse
    ''' <summary>
    ''' Stays False until the constructor has finished, so events raised while the controls are
    ''' being filled do not run LoadData early.
    ''' </summary>
    Private m_Init As Boolean = False
    Private LoadDataTS As CancellationTokenSource
    Private LoadDataTask As Task

    Public Sub New(ByVal _Adresse As Adresse)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Adresse übergeben
        m_Adresse = _Adresse
        txtKundenNr.Text = m_Adresse.Nummer
        ' Formular vorbereiten
        LoadFormular()

        ' Init-Status auf "wahr" setzen
        m_Init = True

    End Sub

    Private Sub LoadFormular()

        ' The date range starts as the current year; GetEingrenzung later turns this setting into
        ' the Von/Bis bounds.
        ctlEingAnlageDatum.Text = "Aktuelles Jahr"

        With cmbNotizmodus
            ' The string holds value;display pairs, so -1 means all notes, 0 Verwaltung and 1
            ' Support.
            .DataSource = ComboBoxWert.GetComboBoxDataTable("-1;Alle;0;Verwaltung;1;Support")
            .DisplayMember = "Display"
            .ValueMember = "Value"
            ' Setting this fires SelectedValueChanged, but m_Init is still False at that point, so
            ' no query runs yet.
            .SelectedValue = 1
        End With

    End Sub

    Private Sub LoadData()

        If m_Init Then
            Try
                If Not LoadDataTS Is Nothing Then
                    LoadDataTS.Cancel()
                End If

                Cursor = Cursors.WaitCursor

                Dim strSQL_Statement As String = "SELECT * FROM AdressenLogbuch"
                Dim strSQL_Statement_Dauer As String = "SELECT Sum(DATEDIFF(SECOND,0,CONVERT(nvarchar(12),Dauer,114))) As DauerSek FROM AdressenLogbuch"
                Dim strSQL_Where As String = ""

                Dim cDRSearch = ctlEingAnlageDatum.GetEingrenzung()
                ' Both date bounds are inclusive.
                strSQL_Where &= " WHERE (Datum >= '" & cDRSearch.Von & "' AND Datum <= '" & cDRSearch.Bis & "')"
                ' With no address, the notes of all addresses in the date range are listed. With
                ' an address, only rows with AdrGruppe 1 for that number are listed.
                If (m_Adresse IsNot Nothing) Then
                    strSQL_Where &= " AND (AdrNummer = " & m_Adresse.Nummer & " AND AdrGruppe = 1)"
                End If
                ' The value -1 ("Alle") adds no LogbuchArt filter.
                If (cmbNotizmodus.SelectedValue IsNot Nothing) AndAlso cmbNotizmodus.SelectedValue <> -1 Then
                    strSQL_Where = strSQL_Where & " AND (LogbuchArt = " & cmbNotizmodus.SelectedValue & ")"
                End If

                strSQL_Statement = strSQL_Statement & strSQL_Where & " ORDER BY Datum DESC"
                strSQL_Statement_Dauer &= strSQL_Where

                ' Das Grid leeren
                grdSupportStatistik.DataSource = Nothing

                ' Die Daten laden und einpflegen
                bsStatistik.DataSource = SqlConnector.GetData(strSQL_Statement)

                bNavStatistik.BindingSource = bsStatistik
                ' Only the columns defined in the designer are shown.
                grdSupportStatistik.AutoGenerateColumns = False
                grdSupportStatistik.DataSource = bsStatistik.DataSource

                ' The duration query converts each Dauer value to seconds and sums them. For
                ' example, a total of 5400 seconds is divided by 3600 and shown as 1.50 hours.
                Dim oDauer = SqlConnector.GetOneValue(strSQL_Statement_Dauer)
                ' Sekunden in Stunden umrechnen.
                lblGesamtStunden.Text = String.Format("Dauer:  {0} Stunden", (UtilDouble.Convert(oDauer) / 60 / 60).ToString("N2"))

            Catch ex As Exception

            Finally
                ' Setting Cursor to Nothing restores the default cursor, whether the load
                ' succeeded or failed.
                Cursor = Nothing
            End Try
        End If

    End Sub

    Private Sub EvrovanSmallToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EvrovanSmallToolStripButton1.Click
        ' Daten laden
        LoadData()
    End Sub

    ''' <summary>
    ''' Changing either date picker reloads the list at once.
    ''' </summary>
    Private Sub dtpAnlageDatumVonBis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAnlageDatumVon.ValueChanged, dtpAnlageDatumBis.ValueChanged
        ' Daten laden
        LoadData()
    End Sub

    Private Sub cmbNotizmodus_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbNotizmodus.SelectedValueChanged
        ' Daten laden
        LoadData()
    End Sub

    Private Sub txtKundenNr_TextDurchEingabeGeaendert(sender As Object, e As System.EventArgs) Handles txtKundenNr.TextDurchEingabeGeaendert
        SucheKunden()
    End Sub

    Private Sub txtKundenNr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKundenNr.KeyDown
        If e.KeyCode = Keys.Enter Then
            SucheKunden()
        End If
    End Sub


    ''' <summary>
    ''' Any non-blank text must convert to an integer, because CInt throws otherwise. Blank text
    ''' clears the address, which removes the customer filter.
    ''' </summary>
    Private Sub SucheKunden()
        If Not Equals(txtKundenNr.Text.Trim, "") Then
            m_Adresse = New Adresse(CInt(txtKundenNr.Text), AdrGruppe.Kunde)
            m_Adresse.Nachlesen()
        Else
            m_Adresse = Nothing
        End If

        ' Daten laden
        LoadData()
    End Sub

    Private Sub AdrDetailsNotizenSupportStatistik_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Daten laden
        LoadData()
    End Sub

    ''' <summary>
    ''' Cancels the token source, if one exists, before the form closes.
    ''' </summary>
    Private Sub AdrDetailsNotizenSupportStatistik_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not LoadDataTS Is Nothing Then
            LoadDataTS.Cancel()
        End If
    End Sub

End Class
