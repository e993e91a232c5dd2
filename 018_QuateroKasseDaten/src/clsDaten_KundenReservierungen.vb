' Releases a customer reservation for ordering after payment, and lists the articles reserved
' under it. Both methods work from the ReservierungsNummer property, which the constructor or the
' caller sets, and shorten it to an eight-character key before querying. The release reads the
' reservation's InfoFlag unless a flag is passed in. Only when bit 4 is set does it hand the key
' to an external call through EvrovanWpfAccessAufruf. The article list reads reservation detail
' rows joined to Artikel.
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Sql


Public Class clsDaten_KundenReservierungen
    Public Property ReservierungsNummer As String


    ''' <summary>
    ''' Returns True when there is nothing to do (empty number, or flag bit clear) or when the
    ''' external call succeeded; any exception, including a failed lookup, is shown in two message
    ''' boxes and gives False.
    ''' </summary>
    Public Function BestellungNachBezahlungFreigeben(Optional InfoFlag As Integer = -1) As Boolean
        Dim Auftrag As String = UtilString.NZ(ReservierungsNummer, "")

        Try

            Dim PrüfeVerzögerteBestellung As Boolean = False
            If Not IsStringLeer(ReservierungsNummer) Then
                Auftrag = Left(ReservierungsNummer, 8)
                ' A caller-supplied InfoFlag of 0 or more skips the database lookup; the default
                ' -1 means it is read from Artikel_KundenReservierung for this VorgangNr.
                If InfoFlag > -1 Then
                Else
                    InfoFlag = SqlConnector.DLookUp("InfoFlag", "Artikel_KundenReservierung", "VorgangNr='" & Auftrag.Replace("'", "''") & "'")
                End If
                ' Bit value 4 selects the delayed-order path; e.g. InfoFlag 6 (4+2) triggers the
                ' call, 3 does not.
                PrüfeVerzögerteBestellung = (InfoFlag And 4) <> 0

                If PrüfeVerzögerteBestellung Then
                    Dim LbsBefehley As New EvrovanWpfAccessAufruf

                    ' The eight-character key is followed by a long run of the same placeholder
                    ' argument.
                    LbsBefehley.RunFunctionWithArgs("BestelleVerzögerteReservierung", Auftrag, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")

                    ' An NDdeError after the call becomes an exception, so the Catch block reports
                    ' the failure and the method returns False.
                    If LbsBefehley.NDdeError Then
                        Throw New Exception("Fehler bei der Verbindung zum LiBraS Hauptprogramm. Bitte Beleg einparken, Kasse neustarten und Vorgang wiederholen.")
                    End If

                End If
            End If

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            MsgBox("Achtung - Der Vorgang mit der Nummer " & Auftrag & " konnte nicht zur Bestellung freigegeben werden - Bitte DORDEREL kontaktieren 01234-567890")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds text with one line per detail row whose MengeBestellt is above zero: the ISBN, or
    ''' EigeneArtikelNummer when the ISBN is empty, then " - " and the Matchcode if present.
    ''' </summary>
    Public Function Get_ArtikelListe() As String
        ' Overwrites the property with the shortened number; "R12345678xyz" (12 characters
        ' starting with R or r) becomes "12345678", an 11-character value keeps its first 8, and
        ' other lengths stay unchanged.
        If Left(ReservierungsNummer.ToUpper, 1) = "R" And ReservierungsNummer.Length = 12 Then ReservierungsNummer = ReservierungsNummer.Substring(1, 8)
        If ReservierungsNummer.Length = 11 Then ReservierungsNummer = ReservierungsNummer.Substring(0, 8)

        Dim DT As DataTable = SqlConnector.GetData("Select Artikel.EigeneArtikelNummer, Artikel.ISBN, Artikel.Matchcode FROM Artikel_KundenReservierung_Details INNER JOIN Artikel 
                                                ON (Artikel_KundenReservierung_Details.ArtikelIdent=Artikel.ArtikelIdent) 
                                                Where Artikel_KundenReservierung_Details.MengeBestellt > 0 AND Artikel_KundenReservierung_Details.VorgangNr='" & ReservierungsNummer.Replace("'", "''") & "'")

        Dim Artikelnummern As String = ""
        For Each R As DataRow In DT.Rows

            ' The separator goes before every line except the first, so the result has no trailing
            ' line break and is empty when no rows match.
            If Not IsStringLeer(Artikelnummern) Then Artikelnummern = Artikelnummern & vbCrLf
            If IsStringLeer(R("ISBN")) Then
                Artikelnummern = Artikelnummern & R("EigeneArtikelNummer")
            Else
                Artikelnummern = Artikelnummern & R("ISBN")

            End If
            If Not IsStringLeer(R("Matchcode")) Then Artikelnummern = Artikelnummern & " - " & R("MatchCode")
        Next

        Return Artikelnummern
    End Function


    Public Sub New(ReservierungsNummer As String)
        Me.ReservierungsNummer = ReservierungsNummer
    End Sub

    Public Sub New()

    End Sub

End Class
