' Holds one project document's header values as the tree supplies them and reads the rest on
' demand from Auftrag and Auftrag_Positionen by AuftragNr. GetProjektSummen uses the VAT rate that
' Nachlesen loads, so Nachlesen must run first, or gross comes out equal to net. #12/31/1899#
' stands for "no date" in the properties, in Nachlesen and in GetDatumText. The nested ProjektArt
' groups documents by kind for the tree, while OpenProjekt and GetDokumentenPfad hand the number
' on to the rest of the application.
Imports Quatero.Basis.Datentypen

''' <summary>
''' One document (offer, order, invoice ...) of a project order as the customer tree shows it.
''' </summary>
Public Class KISProjektauftrag

    ''' <summary>
    ''' A group of the customer's project documents of one kind, with count and turnover.
    ''' </summary>
    Public Class ProjektArt

        ''' <summary>
        ''' The document kinds, numbered as the order's status (Auftrag.Status).
        ''' </summary>
        Public Enum ProjektStatus
            Alle = -1
            Blankett = 10
            Angebot = 20
            Materialbedarfsliste = 30
            Auftrag = 40
            Lieferschein = 50
            Abschlagsrechnung = 60
            Schlussrechnung = 70
            Gutschrift = 80
        End Enum

        Public Property Art As ProjektStatus
        Public Property AnzahlVorhanden As Integer
        Public Property Umsatz As Double

        Public Sub New(ByVal Art As ProjektStatus)
            Me.Art = Art
        End Sub

        Public Function GetBezeichnung() As String
            Select Case Art
                Case ProjektStatus.Blankett : Return "Blankette"
                Case ProjektStatus.Angebot : Return "Angebote"
                Case ProjektStatus.Materialbedarfsliste : Return "Materialbedarfslisten"
                Case ProjektStatus.Auftrag : Return "Aufträge"
                Case ProjektStatus.Lieferschein : Return "Lieferscheine"
                Case ProjektStatus.Abschlagsrechnung : Return "Abschlagsrechnungen"
                Case ProjektStatus.Schlussrechnung : Return "Schlussrechnungen"
                Case ProjektStatus.Gutschrift : Return "Gutschriften"
            End Select
            ' Alle and any value outside the listed kinds, such as a cast 3, end up here.
            Return "Alle"
        End Function

    End Class

    Public Class ProjektSummen
        Public Property GesamtNetto As Double
        Public Property GesamtBrutto As Double
    End Class

    Public Property AuftragNr As String
    Public Property NummerNachArt As String
    Public Property UseNACHTRKZ As Boolean
    Public Property NACHTRKZ As String
    Public Property VorgangDatum As Date = #12/31/1899#
    Public Property Bezeichnung As String
    Public Property Umsatz As Double
    ''' <summary>
    ''' Defaults to Auftrag when no kind is set.
    ''' </summary>
    Public Property ElementStatus As ProjektArt.ProjektStatus = ProjektArt.ProjektStatus.Auftrag
    Public Property MwSt As Double

    Public Sub New(ByVal AuftragNr As String)
        Me.AuftragNr = AuftragNr
    End Sub

    ''' <summary>
    ''' The single-digit status codes of older orders count as their kinds (0 offer, 2 delivery
    ''' note, 4 credit note, 8 order).
    ''' </summary>
    Public Shared Function ConvertProjektStatusToKisStatus(ByVal AuftragStatus As Integer) As ProjektArt.ProjektStatus
        Select Case AuftragStatus
            Case 0 : Return ProjektArt.ProjektStatus.Angebot
            Case 2 : Return ProjektArt.ProjektStatus.Lieferschein
            Case 4 : Return ProjektArt.ProjektStatus.Gutschrift
            Case 8 : Return ProjektArt.ProjektStatus.Auftrag
        End Select
        ' Other values are cast unchanged: 60 stays Abschlagsrechnung, while 3 becomes a status
        ' that no member names, which GetBezeichnung shows as Alle.
        Return CType(AuftragStatus, ProjektArt.ProjektStatus)
    End Function

    ''' <summary>
    ''' Reads the order's date (when the tree gave none) and its VAT rate.
    ''' </summary>
    Public Sub Nachlesen()
        Dim cmd As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT Datum, MwSt FROM Auftrag WHERE AuftragNr=@AuftragNr"
        cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
        Dim dt As DataTable = KISConnect.SqlConnector.GetData(cmd)
        ' Without a matching row, the date and VAT rate keep their current values.
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            ' A date the tree already set is kept; the table's date only replaces the sentinel.
            If VorgangDatum = #12/31/1899# Then VorgangDatum = UtilDate.NZ(dt.Rows(0)("Datum"), #12/31/1899#)
            MwSt = UtilDouble.NZ(dt.Rows(0)("MwSt"))
        End If
    End Sub

    Public Function GetDatumText() As String
        ' The sentinel gives an empty string rather than a printed 1899 date.
        If VorgangDatum = #12/31/1899# Then Return ""
        Return VorgangDatum.ToShortDateString
    End Function

    Public Function GetStatusText() As String
        Return Quatero.Basis.evrovanProjektauftrag.AB_GetStringFromStatus(ElementStatus)
    End Function

    Public Function GetPositionen() As DataTable
        Dim cmd As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        ' The aliases become the column names of the returned table. The LEFT JOIN keeps positions
        ' that have no matching article, leaving EK empty, and ordering by LfdZaehler keeps entry
        ' order rather than position number.
        cmd.CommandText = "SELECT p.Posi AS [Nr.], p.HKZ, p.BestellNummer AS Bestellnummer, p.Kurz1 AS Kurztext1, p.Kurz2 AS Kurztext2, " &
                          "p.MENGE AS Menge, p.EINHEIT AS Einheit, a.EK, p.EP AS VK, p.AUFABDM AS Rabatt, p.GP AS Gesamt " &
                          "FROM Auftrag_Positionen p LEFT JOIN Artikel a ON a.HKZ=p.HKZ AND a.BestellNr=p.BestellNummer " &
                          "WHERE p.AuftragNr=@AuftragNr ORDER BY p.LfdZaehler"
        cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
        Return KISConnect.SqlConnector.GetData(cmd)
    End Function

    ''' <summary>
    ''' Net is the sum of the positions' totals, gross adds the order's VAT rate.
    ''' </summary>
    Public Function GetProjektSummen() As ProjektSummen
        Dim cmd As SqlClient.SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT SUM(GP) FROM Auftrag_Positionen WHERE AuftragNr=@AuftragNr"
        cmd.Parameters.AddWithValue("@AuftragNr", AuftragNr)
        Dim Netto As Double = UtilDouble.NZ(KISConnect.SqlConnector.GetOneValue(cmd))
        ' For example, positions summing to 1000 with MwSt 19 give net 1000 and gross 1000 * 119 /
        ' 100 = 1190; with MwSt still 0, gross is 1000.
        Return New ProjektSummen With {.GesamtNetto = Netto, .GesamtBrutto = Netto * (100 + MwSt) / 100}
    End Function

    Public Sub OpenProjekt()
        ' Nothing is opened for an empty number or when Basis.App.CheckIsTest is true.
        If Not UtilString.IsStringLeer(AuftragNr) AndAlso Not Basis.App.CheckIsTest Then
            Basis.App.AccessApplication.Run("ShowProjekt", AuftragNr)
        End If
    End Sub

    Public Function GetDokumentenPfad() As String
        ' The trailing backslash lets callers append file names directly, and the number passes
        ' through MakeValidFileName before it becomes a folder name.
        Return UtilString.BackslashAnhängen(Basis.App.ProgPfad.DatenPfad) & "Projektauftrag\" & UtilString.MakeValidFileName(AuftragNr) & "\"
    End Function

End Class
