' Lists address log notes whose follow-up is due and acts on single notes by their log ID. Each
' changing method loads the note through AdrNotiz, sets one field and saves only that part with
' the matching Speichern method.
Imports BelleTra.Adressen.Allgemein

Public Class AdrNotizenProvider

    Public Shared Function GetWiedervorlageNotizen(nNurEigeneNotizen As Boolean) As DataTable
        Dim BearbeiterText As String = ""
        ' Only notes assigned to 'Alle' or to no one are returned.
        BearbeiterText = " AND (AdressenLogbuch.Bearbeiter='Alle' OR AdressenLogbuch.Bearbeiter IS NULL)  "

        ' Line breaks in Bemerkung are flattened: CR becomes a space and LF is dropped, so a CR LF
        ' pair becomes one space.
        Dim sql As String = " SELECT LogID, AdrGruppe, AdrNummer, SuchName, AdressenLogbuch.Bearbeiter, Wiedervorlage, WiedervorlageDatum, REPLACE(REPLACE(CONVERT(varchar(max), AdressenLogbuch.Bemerkung), CHAR(13), ' '), CHAR(10), '') As Bemerkung  " _
                            & " FROM AdressenLogbuch INNER JOIN Adressen ON (AdressenLogbuch.AdrNummer = Adressen.Nummer) AND (AdressenLogbuch.AdrGruppe = Adressen.Gruppe)  " _
                            & " WHERE Wiedervorlage=1 AND WiedervorlageDatum<=GETDATE() AND NOT WiedervorlageDatum IS NULL " & BearbeiterText _
                            & " ORDER BY WiederVorlageDatum "
        Return Allgemein.AdrConnect.SqlConnector.GetData(sql, False)
    End Function

    Public Shared Function ExistsWiedervorlageNotizen() As Boolean
        Dim dt As DataTable = GetWiedervorlageNotizen(False)
        ' A missing table counts the same as no due notes.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Shared Sub AdrNotizErledigtSetzen(nLogId As Integer)
        Dim notiz As New AdrNotiz(nLogId)
        notiz.Wiedervorlage = False
        notiz.Speichern_Wiedervorlage()
    End Sub

    Public Shared Sub AdrNotizErneutErinnern(nLogId As Integer, nMinuten As Integer)
        Dim notiz As New AdrNotiz(nLogId)
        ' The new follow-up time is counted from now, not from the old date, so 15 gives a time 15
        ' minutes ahead.
        notiz.WiedervorlageDatum = Date.Now.AddMinutes(nMinuten)
        notiz.Speichern_WiedervorlageDatum()
    End Sub

    Public Shared Sub AdrNotizAnzeigen(nAdr As Adresse, nLogId As Integer)
        AdrConnect.ShowAdresseDetail(nAdr, AdrBaum.AdressDetail.Notizen, {nLogId})
    End Sub

    Public Shared Function AdrNotizAdresseÄndern(nLogId As Integer, nAdrGruppe As AdrGruppe) As Boolean
        Dim notiz As AdrNotiz
        Dim adr As Allgemein.Adresse
        ' If the search returns no address, the note is left unchanged and False is returned.
        adr = Adresse.Suchen(nAdrGruppe)
        If Not IsNothing(adr) Then
            notiz = New AdrNotiz(nLogId)
            notiz.AdrGruppe = nAdrGruppe
            notiz.AdrNummer = adr.Nummer
            notiz.Speichern_Adresse()
        Else
            Return False
        End If
        Return True
    End Function

End Class
