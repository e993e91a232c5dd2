' Builds a readable history for one supplier order line by following the chain of linked order
' records backwards. GetBestellInfo picks the starting line, either given directly or found
' through a customer reservation, and calls GetListe_Bestellverfolgung. That method reads the
' line's article and pickup name, then hands off to the recursive Sub_GetListe_Bestellverfolgung.
' The recursive method visits the parent order first and adds the current step afterwards, so
' steps fill one shared collection oldest first. The setting read in the constructor decides
' whether steps are appended or put in front, and which arrow joins them in the final text.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Public Class AdrBestInfo

    ''' <summary>
    ''' When True, each new step goes to position 1 so the newest step comes first, and
    ''' GetBestellInfo joins steps with "&lt;-" instead of "-&gt;".
    ''' </summary>
    Private m_BestHistorieUmgekehrt As Boolean

    Sub New()
        ' Read once per instance from the "Besthistorie_letztZuerst" setting, with False passed as
        ' the default value.
        m_BestHistorieUmgekehrt = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("Besthistorie_letztZuerst", False)
    End Sub

    ''' <summary>
    ''' Public entry point: objResultCol is always replaced by a new collection, so anything the
    ''' caller passed in is discarded, and it stays empty when the order line does not exist.
    ''' </summary>
    Sub GetListe_Bestellverfolgung( _
                                    ByVal BestVorgangNr As Long, _
                                    ByVal BestLfdNr As Integer, _
                                    ByRef objResultCol As Collection, _
                                    Optional ByVal GleichenLiefInFolgeIgnorieren As Boolean = False, _
                                    Optional ByVal NurBestVorgängeNachDem As DateTime = Nothing _
                                    )

        ' A Nothing DateTime equals DateTime.MinValue, so an omitted date becomes 1.1.1990 as the
        ' lower bound for ErfasstDatum.
        If NurBestVorgängeNachDem = Nothing Then NurBestVorgängeNachDem = New DateTime(1990, 1, 1)

        objResultCol = New Collection


        Dim DT_Bestell As DataTable = SQLConnect.GetData("SELECT Artikelident,Abholername FROM Artikel_LieferantBestellungen_Details WHERE VorgangNr=" & BestVorgangNr & " AND LfdNr=" & BestLfdNr, False)

        If DT_Bestell.Rows.Count > 0 Then
            ' The skipped argument leaves the visited list empty, and LastBestellVorgang stays 0
            ' for the first step.
            Sub_GetListe_Bestellverfolgung(BestVorgangNr, BestLfdNr, objResultCol, GleichenLiefInFolgeIgnorieren, UtilString.NZ(DT_Bestell.Rows(0).Item("Abholername"), ""), UtilInt.NZ(DT_Bestell.Rows(0).Item("Artikelident"), 0), , NurBestVorgängeNachDem)
        End If
        DT_Bestell = Nothing

    End Sub

    ''' <summary>
    ''' Recursive worker. Each step added to objResultCol is a Collection keyed VorgangNr, Status,
    ''' LfdNr, Menge, MengeGeliefert, Meldenummer, MeldeText, vorgemerkt, BestellDatum, LieferantNr
    ''' and LieferantName. Because Collection is a reference type, every recursion level fills the
    ''' same collection even though it is passed ByVal. VorgängeBetrachtet is a ";"-separated list
    ''' of order numbers already followed.
    ''' </summary>
    Private Sub Sub_GetListe_Bestellverfolgung(
        ByVal BestVorgangNr As Long, _
        ByVal BestLfdNr As Integer, _
        ByVal objResultCol As Collection, _
        Optional ByVal GleichenLiefInFolgeIgnorieren As Boolean = False, _
        Optional ByVal Abholername As String = "", _
        Optional ByVal Artikelident As Long = 0, _
        Optional ByVal VorgängeBetrachtet As String = "", _
        Optional ByVal NurBestVorgängeNachDem As DateTime = Nothing, _
        Optional ByVal LastBestellVorgang As Long = 0
        )

        If NurBestVorgängeNachDem = Nothing Then NurBestVorgängeNachDem = New DateTime(1990, 1, 1)

        Dim DT As DataTable
        Dim DT_Bestell As DataTable
        Dim Lief_Result As DataTable

        ' A line whose ErfasstDatum lies before the lower bound yields no row, which ends the
        ' chain at this level.
        DT = SQLConnect.GetData("SELECT Artikel_LieferantBestellungen_Details.*, Artikel_LieferantBestellungen.BestellDatum FROM Artikel_LieferantBestellungen INNER JOIN Artikel_LieferantBestellungen_Details ON Artikel_LieferantBestellungen.VorgangNr = Artikel_LieferantBestellungen_Details.VorgangNr WHERE Artikel_LieferantBestellungen_Details.VorgangNr=" & BestVorgangNr & " AND Artikel_LieferantBestellungen_Details.LfdNr=" & BestLfdNr & " AND (Artikel_LieferantBestellungen_Details.ErfasstDatum IS NULL OR Artikel_LieferantBestellungen_Details.ErfasstDatum>='" & UtilDate.DateToSQLFormat(NurBestVorgängeNachDem) & "')", True)


        ' VorgangNr 0 stands for "no parent", so recursion stops when a parent link of 0 is
        ' followed.
        If DT.Rows.Count > 0 And BestVorgangNr <> 0 Then
            Dim Bestelldatum As DateTime = UtilDate.NZ(DT.Rows(0).Item("BestellDatum"), DateTime.MinValue)

            'Prüfen ob Parent dieselbe VorgangsNummer hat. Dann diesen Vorgang überspringen und ParentVorgang verwenden:
            If BestVorgangNr <> UtilInt.NZ(DT.Rows(0).Item("ParentVorgangNr"), 0) Then

                'Neu 04.02.2009: Wenn ParentVorgangNr = LastBestellVorgang ist, dann in der weiteren verarbeitung so tun als wäre kein ParentVorgang gesetzt (Endlos-Loop!)
                If LastBestellVorgang > 0 Then
                    If UtilInt.NZ(DT.Rows(0).Item("ParentVorgangNr"), 0) = LastBestellVorgang Then
                        ' Only the in-memory row changes, not the database. Example: at order 400
                        ' reached from 500, with LastBestellVorgang = 500, a parent of 500 is
                        ' cleared, so the chain does not go back to 500.
                        DT.Rows(0).Item("ParentVorgangNr") = 0

                    End If
                End If

                ' Without a parent link, but with a known pickup name and article, earlier orders
                ' of the same article and pickup name with Menge 0 are searched instead of
                ' following a parent.
                If UtilInt.NZ(DT.Rows(0).Item("ParentVorgangNr"), 0) = 0 And Abholername <> "" And Artikelident <> 0 Then
                    'Wenn das aktuelle Feld über Parent verbunden wurde, dann die anderen Bestellvorgänge dieses Artikels mit noch nicht bestätigter Menge parsen!!!
                    DT_Bestell = SQLConnect.GetData("SELECT MAX(Artikel_LieferantBestellungen_Details.VorgangNr) AS MNr, " & _
                                                    "Artikel_LieferantBestellungen_Details.LfdNr " & _
                                                    "FROM Artikel_LieferantBestellungen INNER JOIN Artikel_LieferantBestellungen_Details ON Artikel_LieferantBestellungen.VorgangNr = Artikel_LieferantBestellungen_Details.VorgangNr " & _
                                                    "WHERE Artikel_LieferantBestellungen_Details.Menge=0 AND (Artikel_LieferantBestellungen_Details.ErfasstDatum IS NULL OR Artikel_LieferantBestellungen_Details.ErfasstDatum>='" & UtilDate.DateToSQLFormat(NurBestVorgängeNachDem) & "')" & _
                                                          " AND Artikel_LieferantBestellungen_Details.VorgangNr>'0'" & _
                                                          " AND Artikel_LieferantBestellungen_Details.VorgangNr<'" & BestVorgangNr & "'" & _
                                                          " AND Artikel_LieferantBestellungen_Details.Abholername='" & Replace(Abholername, "'", "''") & "'" & _
                                                          " AND Artikelident=" & Artikelident & " GROUP BY LfdNr", True)
                    ' The query returns, for each LfdNr, the highest VorgangNr below the current
                    ' order.
                    For i As Integer = 0 To DT_Bestell.Rows.Count - 1
                        If UtilString.NZ(DT.Rows(i).Item("Abholername"), "") = Abholername Then
                            ' Example: if VorgängeBetrachtet already contains "1234;", order 1234
                            ' is not followed again; otherwise it is recorded before the recursive
                            ' call.
                            If InStr(VorgängeBetrachtet, UtilInt.NZ(DT.Rows(i).Item("VorgangNr"), 0) & ";") = 0 Then
                                VorgängeBetrachtet = VorgängeBetrachtet & UtilInt.NZ(DT.Rows(i).Item("VorgangNr"), 0) & ";"
                                ' No date or LastBestellVorgang is passed here, so the inner level
                                ' falls back to the 1.1.1990 lower bound and a LastBestellVorgang
                                ' of 0.
                                Call Sub_GetListe_Bestellverfolgung(UtilInt.NZ(DT.Rows(i).Item("VorgangNr"), 0), UtilInt.NZ(DT.Rows(i).Item("LfdNr"), 0), objResultCol, GleichenLiefInFolgeIgnorieren, Abholername, Artikelident, VorgängeBetrachtet)
                            End If
                            ' At most one matching row is followed per level.
                            Exit For
                        End If
                    Next
                Else
                    ' Passing BestVorgangNr as LastBestellVorgang lets the parent level detect a
                    ' link that points straight back here. Because this call happens before the
                    ' current step is added, ancestor steps land in objResultCol first.
                    Call Sub_GetListe_Bestellverfolgung(UtilInt.NZ(DT.Rows(0).Item("ParentVorgangNr"), 0), UtilInt.NZ(DT.Rows(0).Item("ParentLfdNr"), 0), objResultCol, GleichenLiefInFolgeIgnorieren, Abholername, Artikelident, VorgängeBetrachtet, NurBestVorgängeNachDem, BestVorgangNr)
                End If


            End If

            ' Only addresses with Gruppe 3 qualify. Unless exactly one row matches, this step is
            ' left out, although its parents have already been processed.
            Lief_Result = SQLConnect.GetData("SELECT al.Name1, Artikel_LieferantBestellungen.* FROM Adressen as al INNER JOIN Artikel_LieferantBestellungen ON al.Nummer = Artikel_LieferantBestellungen.LieferantNr WHERE al.Gruppe = 3 AND VorgangNr = " & BestVorgangNr, True)

            If Lief_Result.Rows.Count = 1 Then
                Dim NewCol As New Collection
                NewCol.Add(DT.Rows(0).Item("VorgangNr"), "VorgangNr")
                NewCol.Add(Lief_Result.Rows(0).Item("Status"), "Status")
                NewCol.Add(DT.Rows(0).Item("LfdNr"), "LfdNr")
                NewCol.Add(DT.Rows(0).Item("Menge"), "Menge")
                ' The assigned quantity is stored under the key MengeGeliefert.
                NewCol.Add(DT.Rows(0).Item("MengeZugewiesen"), "MengeGeliefert")
                NewCol.Add(DT.Rows(0).Item("Rückmeldung"), "Meldenummer")
                If Trim(UtilString.NZ(DT.Rows(0).Item("Rückmeldung"))) <> "" Then
                    Dim MeldeNr As String
                    Dim Meldetext As String
                    Try
                        MeldeNr = Trim(DT.Rows(0).Item("Rückmeldung"))
                        ' Normalises the code for lookup. A three-character code loses its leading
                        ' zeros ("007" → "7"), and a shorter code is left-padded to three ("7" →
                        ' "007"). The lookup then matches either the raw code or this variant.
                        If MeldeNr.Length = 3 Then
                            Do While Left(MeldeNr, 1) = "0"
                                MeldeNr = Mid(MeldeNr, 2)
                            Loop
                        Else
                            MeldeNr = MeldeNr.PadLeft(3, "0")
                        End If
                        ' The description is looked up only for the supplier named in GesendetAn.
                        ' Any exception during normalisation or lookup leaves an empty text, which
                        ' is shown as "-".
                        Meldetext = SQLConnect.DLookUp("Beschreibung", "Artikel_Meldenummern", "(Meldenummer='" & Replace(Trim(DT.Rows(0).Item("Rückmeldung")), "'", "''") & "' OR Meldenummer='" & Replace(MeldeNr, "'", "''") & "') AND Lieferant='" & Replace(Trim(Lief_Result.Rows(0).Item("GesendetAn")), "'", "''") & "'")
                    Catch ex As Exception
                        Meldetext = ""
                    End Try
                    If Meldetext <> "" Then
                        NewCol.Add(Meldetext, "MeldeText")
                    Else
                        NewCol.Add("-", "MeldeText")
                    End If
                Else
                    NewCol.Add("-", "MeldeText")
                End If
                If UtilBool.NZ(DT.Rows(0).Item("Vormerken"), 0) = True Then
                    NewCol.Add("M", "vorgemerkt")
                Else
                    NewCol.Add("-", "vorgemerkt")
                End If

                ' The displayed date prefers the invoice date, then the delivery date, then the
                ' order date. Dates not after 1.1.1998 count as unset. The chosen date is always
                ' stored under the key BestellDatum.
                If Not IsDBNull(Lief_Result.Rows(0).Item("RechnungDatum")) AndAlso Lief_Result.Rows(0).Item("RechnungDatum") > DateSerial(1998, 1, 1) Then
                    NewCol.Add(Lief_Result.Rows(0).Item("RechnungDatum"), "BestellDatum")
                ElseIf Not IsDBNull(Lief_Result.Rows(0).Item("LieferDatum")) AndAlso Lief_Result.Rows(0).Item("LieferDatum") > DateSerial(1998, 1, 1) Then
                    NewCol.Add(Lief_Result.Rows(0).Item("LieferDatum"), "BestellDatum")
                Else
                    NewCol.Add(Lief_Result.Rows(0).Item("BestellDatum"), "BestellDatum")
                End If

                NewCol.Add(Lief_Result.Rows(0).Item("LieferantNr"), "LieferantNr")
                NewCol.Add(Lief_Result.Rows(0).Item("Name1"), "LieferantName")
                If GleichenLiefInFolgeIgnorieren Then 'Nur Änderungen von Liefereinträgen zeigen
                    ' In reversed mode the new step is compared with the first item, otherwise
                    ' with the last. A step whose supplier equals its neighbour's is dropped.
                    ' Example: suppliers 10, 10, 20 give 10, 20.
                    If m_BestHistorieUmgekehrt And objResultCol.Count > 0 Then
                        If objResultCol.Item(1).Item("LieferantNr") <> Lief_Result.Rows(0).Item("LieferantNr") Then objResultCol.Add(NewCol, , 1)
                    Else
                        If objResultCol.Count > 0 Then
                            If objResultCol.Item(objResultCol.Count).Item("LieferantNr") <> Lief_Result.Rows(0).Item("LieferantNr") Then objResultCol.Add(NewCol)
                        Else
                            objResultCol.Add(NewCol)
                        End If
                    End If
                Else
                    ' The first step is always appended; only later steps are inserted before
                    ' position 1.
                    If m_BestHistorieUmgekehrt And objResultCol.Count > 0 Then
                        objResultCol.Add(NewCol, , 1)
                    Else
                        objResultCol.Add(NewCol)
                    End If
                End If
                NewCol = Nothing
                DT = Nothing
                Lief_Result = Nothing
            Else

            End If
        End If
        DT = Nothing
        Lief_Result = Nothing

    End Sub


    ''' <summary>
    ''' Builds one text line. A nonzero Best_VorgangNr is used directly; otherwise the order line is
    ''' taken from the reservation. Returns "keine Bestellinfos vorhanden" when no step is found.
    ''' </summary>
    Public Function GetBestellInfo(Optional ByVal ReservierungVorgangNr As String = "", Optional ByVal ReservierungLfdNr As Long = 0, Optional ByVal Best_VorgangNr As Long = 0, Optional ByVal Best_LfdNr As Long = 0) As String
        Dim TXT As String = ""
        Dim i_B As Integer
        Dim BestVorgangNr As Long
        Dim BestLfdNr As Long

        Dim tmpColVorgangDetails_Best As New Collection
        Dim tmpColVorgangDetails_Res As New Collection

        BestVorgangNr = Best_VorgangNr
        BestLfdNr = Best_LfdNr
        ' Default lower bound for the chain, unless the reservation details supply an order date.
        Dim BestellDatumAb As DateTime = DateSerial(2000, 1, 1)

        'Bestellinfo zuletzt verwendeter Bestellvorgang:

        If BestVorgangNr = 0 Then
            ' The reservation receipt table is searched with "22" prefixed to the reservation
            ' number.
            Dim DT_BEst As DataTable = SQLConnect.GetData("SELECT Artikel_KundenReservierung_WE.* " & _
                                                          "FROM Artikel_KundenReservierung_WE INNER JOIN Artikel_KundenReservierung ON Artikel_KundenReservierung_WE.VorgangNr=Artikel_KundenReservierung.VorgangNr " & _
                                                          "WHERE Artikel_KundenReservierung_WE.VorgangNr='" & "22" & Replace(ReservierungVorgangNr, "'", "''") & "' AND Artikel_KundenReservierung_WE.LfdNr=" & ReservierungLfdNr, True)
            If DT_BEst.Rows.Count > 0 Then
                BestVorgangNr = UtilInt.NZ(DT_BEst.Rows(0).Item("Best_VorgangNr"), 0)
                BestLfdNr = UtilInt.NZ(DT_BEst.Rows(0).Item("Best_LfdNr"), 0)
            Else
                ' Fallback to the reservation details. There the lower bound becomes 30 days
                ' before DatumOrder, e.g. 31.03. gives 01.03.
                DT_BEst = SQLConnect.GetData("SELECT Artikel_KundenReservierung.DatumOrder, Artikel_KundenReservierung_Details.* " & _
                                                              "FROM Artikel_KundenReservierung_Details " & _
                                                              "INNER JOIN Artikel_KundenReservierung ON " & _
                                                                   "Artikel_KundenReservierung_Details.VorgangNr=Artikel_KundenReservierung.VorgangNr " & _
                                                              "WHERE Artikel_KundenReservierung_Details.VorgangNr='" & Replace(ReservierungVorgangNr, "'", "''") & _
                                                                "' AND Artikel_KundenReservierung_Details.LfdNr=" & ReservierungLfdNr, True)
                If DT_BEst.Rows.Count > 0 Then
                    BestVorgangNr = UtilInt.NZ(DT_BEst.Rows(0).Item("Best_VorgangNr"), 0)
                    BestLfdNr = UtilInt.NZ(DT_BEst.Rows(0).Item("Best_LfdNr"), 0)
                    BestellDatumAb = DateAdd("d", -30, UtilDate.NZ(DT_BEst.Rows(0).Item("DatumOrder"), Nothing))
                End If
            End If

        End If

        ' GetListe_Bestellverfolgung replaces the collection, so the one created above only serves
        ' until this call.
        GetListe_Bestellverfolgung(BestVorgangNr, BestLfdNr, tmpColVorgangDetails_Best, False, BestellDatumAb)

        If Not tmpColVorgangDetails_Best Is Nothing Then
            TXT = ""
            If m_BestHistorieUmgekehrt Then
                For i_B = 1 To tmpColVorgangDetails_Best.Count
                    Dim BestDatum As String
                    Try
                        BestDatum = Format(tmpColVorgangDetails_Best.Item(i_B).Item("BestellDatum"), "dd.MM.yy")
                    Catch ex As Exception : BestDatum = "" : End Try
                    Dim Meldenummer As String = UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("Meldenummer"), "---")
                    ' Each entry reads "Status Supplier dd.MM.yy M [Meldenummer]{MeldeText} <- ".
                    ' A BestellDatum that cannot be formatted gives an empty date.
                    TXT = TXT & UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("Status")) & " " & UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("LieferantName")) & " " & BestDatum & " " & tmpColVorgangDetails_Best.Item(i_B).Item("vorgemerkt") & " [" & Meldenummer & "]{" & UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("MeldeText"), "-") & "} <- "
                Next
            Else
                For i_B = 1 To tmpColVorgangDetails_Best.Count
                    Dim BestDatum As String
                    Try
                        BestDatum = Format(tmpColVorgangDetails_Best.Item(i_B).Item("BestellDatum"), "dd.MM.yy")
                    Catch ex As Exception : BestDatum = "" : End Try
                    ' Same format as the reversed branch, but with a space before "{" and joined
                    ' by " -> ".
                    TXT = TXT & UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("Status")) & " " & UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("LieferantName")) & " " & BestDatum & " " & tmpColVorgangDetails_Best.Item(i_B).Item("vorgemerkt") & " [" & UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("Meldenummer"), "---") & "] {" & UtilString.NZ(tmpColVorgangDetails_Best.Item(i_B).Item("MeldeText"), "-") & "} -> "
                Next
            End If
        End If
        If TXT = "" Then Return "keine Bestellinfos vorhanden"

        ' Removes the trailing four-character separator " -> " or " <- ".
        TXT = Left(TXT, Len(TXT) - 4)

        ' Line breaks inside fields become spaces, so the result stays on one line.
        Return Replace(TXT, vbCrLf, " ")
    End Function

End Class
