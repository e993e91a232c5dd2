' Form for checking purchase prices for one dealer against a percentage deviation. Calculating
' fills a temporary table through Lager_Funktionen and shows this program's rows in an editable
' grid. The result is kept in m_SqlRe, which OK needs. OK saves the grid edits, then writes the
' average purchase price into the article master for each row marked Aktualisieren.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.FormsCore
Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Utilities


Public Class Lager_EKCheck

    Private m_dt As DataTable
    Private m_SqlRe As SqlConnectResult

    Private Sub GrdSetzen()
        Dim F As Lager_Funktionen
        F = New Lager_Funktionen
        ' Both a dealer and a deviation are required; otherwise nothing is calculated and the grid
        ' stays unchanged.
        If UtilString.IsStringLeer(cbxHKZ.Text) Or UtilDouble.NumLeer(Me.bxAbweichung.Text) Then
            EvrovanMsgBox.Show("Bitte wäheln Sie den Händler und geben die Abweichung in % an", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        F.Hkz = cbxHKZ.Text

        F.Lager_EKCheck(CDbl(Me.bxAbweichung.Text))

        ' ProgID limits the temporary rows to this program's entries, and doubled quotes keep the
        ' id inside the SQL literal.
        m_SqlRe = Artikel.Utilities.Artikel_GlobalVar.SqlConnector.GetDataEdit("SELECT * FROM Lager_EKCheckTMP WHERE ProgID='" & Replace(SharedFunktionen.GetProgId, "'", "''") & "' Order By Bestellnr")

        Me.grdArtikel.DataSource = m_SqlRe.DataTable


    End Sub

    Private Sub Init()

        Dim FControl As Artikel_FormularControls
        FControl = New Artikel_FormularControls

        FControl.HändlerComboSetzen(Me.cbxHKZ, False)

        Me.bxAbweichung.Text = 0
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        Init()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub btnBerechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBerechnen.Click
        GrdSetzen()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim F As Lager_Funktionen

        ' Ends the current cell edit, so a just-ticked Aktualisieren box is saved too.
        Me.grdArtikel.EndEdit()

        ' Without a prior calculation there is nothing to save.
        If m_SqlRe Is Nothing Then Exit Sub

        m_SqlRe.SaveChanges()


        m_dt = m_SqlRe.DataTable

        F = New Lager_Funktionen

        For Each Row As DataRow In m_dt.Rows
            If UtilBool.NZ(Row.Item("Aktualisieren")) Then
                F.Hkz = UtilString.NZ(Row.Item("HKZ"))
                F.Bestellnr = UtilString.NZ(Row.Item("BestellNr"))

                F.DurchschnittsEKInArtikelStammEintragen(True)
            End If
        Next


    End Sub
End Class
