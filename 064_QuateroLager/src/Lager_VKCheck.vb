' Lets the user pick a dealer and a deviation percentage, then runs the stock price check and
' shows the resulting temporary rows for this program instance in an editable grid. The calculate
' button must run before OK, because OK reads the same stored result, saves the grid edits and
' copies the calculated sales price into the article master for each ticked row.
Imports Quatero.Artikel.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Utilities
Public Class Lager_VKCheck

    Dim m_dt As DataTable
    ''' <summary>
    ''' Editable result of the last calculation, shared by GrdSetzen and btnOK_Click.
    ''' </summary>
    Dim m_SqlRe As SqlConnectResult

    Private Sub GrdSetzen()

        Dim ArtLager As New Lager_Funktionen

        If UtilString.IsStringLeer(cbxHKZ.Text) Or UtilDouble.NumLeer(bxAbweichung.Text) Then
            EvrovanMsgBox.Show("Bitte wäheln Sie den Händler und geben die Abweichung in % an", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        ArtLager.Hkz = cbxHKZ.Text
        Call ArtLager.Lager_VKCheck(bxAbweichung.Text)

        ' Doubling apostrophes keeps the ProgID inside the SQL string literal.
        m_SqlRe = Artikel.Utilities.Artikel_GlobalVar.SqlConnector.GetDataEdit("SELECT * FROM Lager_EKCheckTMP WHERE ProgID='" & Replace(SharedFunktionen.GetProgId, "'", "''") & "' Order By Bestellnr")

        grdArtikel.DataSource = m_SqlRe.DataTable
    End Sub
    
    Private Sub Init()
        Dim myFunctions As New Artikel_FormularControls
        myFunctions.HändlerComboSetzen(cbxHKZ, False)

        bxAbweichung.Text = 0

    End Sub
    Sub New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Fügen Sie Initialisierungen nach dem Aufruf von InitializeComponent() hinzu.
        Call Init()

    End Sub

    Private Sub btnBerechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBerechnen.Click
        Call GrdSetzen()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        grdArtikel.EndEdit()
        ' Grid edits, including the Aktualisieren ticks, are saved before the rows are read.
        m_SqlRe.SaveChanges()
        m_dt = m_SqlRe.DataTable

        Dim ArtLager As New Lager_Funktionen

        ' One Lager_Funktionen is reused, with Hkz and Bestellnr overwritten for each ticked row.
        For Each dr1_temp As DataRow In m_dt.Rows
            If UtilBool.NZ(dr1_temp.Item("Aktualisieren")) Then
                ArtLager.Hkz = UtilString.NZ(dr1_temp.Item("HKZ"))
                ArtLager.Bestellnr = UtilString.NZ(dr1_temp.Item("BestellNr"))
                Call ArtLager.KalkuliertenVKInArtikelStammEintragen(True)

            End If

        Next
    End Sub

End Class
