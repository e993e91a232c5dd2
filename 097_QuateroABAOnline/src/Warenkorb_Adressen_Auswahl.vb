' A form for choosing addresses of one address group into the AdrAuswahlStapel table, whose rows
' are keyed by this computer's SQL id. Construction clears those rows and hosts an
' AdrStapelEingrVorschau in search mode inside FormHolderEingrenzung. Accepting asks the hosted
' preview to save its selection, and cancelling deletes the rows again.
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Adressen
Imports Quatero.RegieDaten
Imports Quatero.Adressen.Allgemein

Public Class Warenkorb_Adressen_Auswahl
    Private m_AdrGruppe As String
    Private m_EingrenzForm As AdrStapelEingrVorschau

    ''' <summary>
    ''' Reuses an already hosted preview by switching its view, otherwise creates a new one.
    ''' </summary>
    Private Sub ShowForm(ByVal nAdrStapelOption As AdrStapelOption)
        If FormHolderEingrenzung.SubForm Is Nothing Then
            Dim f As New AdrStapelEingrVorschau(nAdrStapelOption)
            FormHolderEingrenzung.SubForm = f
        Else
            Dim h As AdrStapelEingrVorschau = TryCast(FormHolderEingrenzung.SubForm, AdrStapelEingrVorschau)
            If h IsNot Nothing Then
                h.SetAnsicht(nAdrStapelOption)
                m_EingrenzForm = h
            End If
        End If
    End Sub

    Private Sub AdressenSucheSetzen()
        ' Emptying the holder first makes ShowForm build a fresh preview instead of reusing one.
        FormHolderEingrenzung.SubForm = Nothing
        ' Single quotes are doubled so the id stays inside the SQL string literal.
        RegieDaten.RegieAuftrag.SqlConnector.RunSql("DELETE FROM AdrAuswahlStapel WHERE RechnerID='" & Replace(RegieDaten.RegieAuftrag.SqlConnector.GetSqlComputerId, "'", "''") & "'")
        ShowForm(New AdrStapelOption(CInt(m_AdrGruppe), AdrStapelListeFunkAuswahl.AdressenSuchen))
    End Sub
    Public Sub New(ByVal FürAdrGruppe As AdrGruppe)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_AdrGruppe = CStr(FürAdrGruppe)
        AdressenSucheSetzen()
    End Sub

    ''' <summary>
    ''' Saving happens only when the holder contains a preview, but the form closes either way.
    ''' </summary>
    Private Sub btnÜbernehmen_Click(sender As Object, e As EventArgs) Handles btnÜbernehmen.Click
        Dim f As AdrStapelEingrVorschau = TryCast(FormHolderEingrenzung.SubForm, AdrStapelEingrVorschau)
        If f IsNot Nothing Then
            f.AuswahlSpeichern()
        End If
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        RegieDaten.RegieAuftrag.SqlConnector.RunSql("DELETE FROM AdrAuswahlStapel WHERE RechnerID='" & Replace(RegieDaten.RegieAuftrag.SqlConnector.GetSqlComputerId, "'", "''") & "'")
        Me.Close()
    End Sub
End Class
