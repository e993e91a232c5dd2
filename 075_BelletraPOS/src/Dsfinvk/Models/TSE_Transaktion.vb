' Builds one TSE transaction record per receipt and writes the records to transactions_tse.csv.
' LoadDaten looks up the Kasse_TSE_Daten row by receipt number, register number and transaction
' GUID. If that row is missing, it can fetch the transaction from the TSE client, store it, and
' query the table again. The register, closing and receipt identifiers are copied from an already
' built Bonkopf. Export writes a header and then one GetLine per record, flushing to disk in
' chunks.
Imports Belletra.POS.FiskalyConnector
Imports Quatero.Basis.Datenbank
Imports System.Text

Namespace Dsfinvk.Models
    Public Class TSE_Transaktion
        Inherits DsFinVK_ExportBase

        Public Overrides Property Dateiname As String = "transactions_tse.csv"

        ''' <summary>
        ''' Returns Nothing when no row exists, even after the fetch-and-store attempt.
        ''' </summary>
        Public Shared Function LoadDaten(KassenNr As Integer, BelegNr As Long, transaktionsID As String, objKopf As Bonkopf) As TSE_Transaktion
            ' Single quotes in the GUID are doubled to keep the SQL string literal intact.
            Dim dt = SQLConnect.GetData(New SqlClient.SqlCommand("SELECT * FROM Kasse_TSE_Daten as t WHERE t.BelegNr=" & BelegNr & " AND t.KassenNr=" & KassenNr & " AND t.TransaktionsGUID = '" & If(transaktionsID, "").Replace("'", "''") & "'", Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Dim newKasse_TSE_Daten As tblKasse_TSE_Daten.Kasse_TSE_DatenRow = Nothing
                Dim tblKasse_TSE_Daten As tblKasse_TSE_Daten.Kasse_TSE_DatenDataTable = Nothing
                Dim Transaction As New Datenklassen.FiskalyTransaction()
                ' The fetch runs only while KassenSichV_Aktiv is set and the id is not blank.
                ' Otherwise dt stays empty and the function returns Nothing.
                If Basis.Variables.GlobalVar.KassenSichV_Aktiv Then
                    If transaktionsID IsNot Nothing AndAlso transaktionsID.Trim() <> "" Then
                        Transaction = DSFinVK_DataHandler.getKassenSichV_Client(Basis.Variables.GlobalVar.Fiskaly_TssVersion).GetTransaction(transaktionsID, Basis.Variables.GlobalVar.Fiskaly_TssID)
                        ' When the client returns Nothing, nothing is saved and dt stays empty.
                        If Transaction Is Nothing Then
                            Transaction = New Datenklassen.FiskalyTransaction()
                        Else
                            newKasse_TSE_Daten = DSFinVK_DataHandler.getKassenSichV_Client(Basis.Variables.GlobalVar.Fiskaly_TssVersion).SaveTransactionToDB(KassenNr, CInt(BelegNr), Transaction)
                            ' The query is repeated so that the code below reads the stored row in
                            ' the same column shape as a direct hit.
                            dt = SQLConnect.GetData(New SqlClient.SqlCommand("SELECT * FROM Kasse_TSE_Daten as t WHERE t.BelegNr=" & BelegNr & " AND t.KassenNr=" & KassenNr & " AND t.TransaktionsGUID = '" & If(transaktionsID, "").Replace("'", "''") & "'", Quatero.Basis.Datenbank.SQLConnect.GetSqlCon), False)
                        End If
                    End If
                End If
            End If
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Dim objBonkopf_TSE = New TSE_Transaktion
                objBonkopf_TSE.Z_KASSE_ID = objKopf.Z_KASSE_ID
                objBonkopf_TSE.Z_Erstellung = objKopf.Z_Erstellung
                objBonkopf_TSE.Z_Nr = objKopf.Z_Nr
                objBonkopf_TSE.Bon_Id = objKopf.Bon_Id
                ' Only the first matching row is used.
                objBonkopf_TSE.TSE_ID = CStr(DSFinVK_DataHandler.getTseID(CStr(dt.Rows(0)("TseGUID"))))
                objBonkopf_TSE.TSE_TaNr = CInt(dt.Rows(0)("Transaktionsnummer"))
                ' A null Start becomes Date.MinValue, which gives "0001-01-01T00:00:00Z". The T
                ' and the trailing Z are literal text, and this code does not convert the time to
                ' UTC.
                objBonkopf_TSE.TSE_TA_Start = Quatero.Basis.Datentypen.UtilDate.NZ(dt.Rows(0)("Start"), Date.MinValue).ToString("yyyy-MM-ddTHH:mm:ssZ")
                objBonkopf_TSE.TSE_TA_Ende = Quatero.Basis.Datentypen.UtilDate.NZ(dt.Rows(0)("Ende"), Date.MinValue).ToString("yyyy-MM-ddTHH:mm:ssZ")
                ' Every exported transaction gets the same process type and empty error and
                ' process-data fields.
                objBonkopf_TSE.TSE_TA_Vorgangsart = "Kassenbeleg-V1"
                objBonkopf_TSE.TSE_TA_SigZ = CInt(dt.Rows(0)("Signatur_Counter"))
                objBonkopf_TSE.TSE_TA_Sig = CStr(dt.Rows(0)("Signatur"))
                objBonkopf_TSE.TSE_TA_Fehler = ""
                objBonkopf_TSE.TSE_Vorgangsdaten = ""
                Return objBonkopf_TSE
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Appends every 10,000 rows to the file and clears the builder to limit memory. For 25,000
        ''' rows it writes at 10,000 and 20,000, and the last 5,000 rows are written after the loop.
        ''' </summary>
        Public Sub Export(lst As List(Of TSE_Transaktion))
            Dim Header = "Z_KASSE_ID;Z_ERSTELLUNG;Z_NR;BON_ID;TSE_ID;TSE_TANR;TSE_TA_START;TSE_TA_ENDE;TSE_TA_VORGANGSART;TSE_TA_SIGZ;TSE_TA_SIG;TSE_TA_FEHLER;TSE_VORGANGSDATEN" & vbCrLf

            Dim barSteuer As New Basis.FortschrittAnzeige(Dateiname & " wird geschrieben (Schritt 3 von 23)", False)
            Dim Content As New StringBuilder
            barSteuer.Show()
            barSteuer.setAktText(Dateiname & " wird geschrieben")

            ' Creates or truncates the file before the first append.
            CreateExportFile()
            Content.Append(Header)

            If lst IsNot Nothing AndAlso lst.Count > 0 Then
                barSteuer.MaxValue = lst.Count

                For Each objBon In lst
                    Content.Append(objBon.GetLine)
                    barSteuer.CurrentValue += 1
                    If barSteuer.CurrentValue Mod 10000 = 0 Then
                        WriteExportData(Content.ToString)
                        Content.Clear()
                        GC.Collect()
                    End If
                Next
            End If
            ' For an empty or Nothing list, only the header is written.
            WriteExportData(Content.ToString)
            barSteuer.Close()
        End Sub

        ''' <summary>
        ''' Fields are joined without quoting. Semicolons in the signature are replaced with commas,
        ''' and the other fields are written as they stand.
        ''' </summary>
        Public Overrides Function GetLine() As String
            Dim result As New StringBuilder
            result.Append(Z_KASSE_ID & ";")
            result.Append(Z_Erstellung & ";")
            result.Append(Z_Nr & ";")
            result.Append(Bon_Id & ";")
            result.Append(TSE_ID & ";")
            result.Append(TSE_TaNr & ";")
            result.Append(TSE_TA_Start & ";")
            result.Append(TSE_TA_Ende & ";")
            result.Append(TSE_TA_Vorgangsart & ";")
            result.Append(TSE_TA_SigZ & ";")
            result.Append(TSE_TA_Sig.Replace(";", ",") & ";")
            result.Append(TSE_TA_Fehler & ";")
            result.Append(TSE_Vorgangsdaten)
            result.Append(vbCrLf)
            Return result.ToString
        End Function

        ''' <summary>
        ''' Bon_Id is stored as an Integer, so a setter value of "0042" reads back as "42" and a
        ''' non-numeric value throws.
        ''' </summary>
        Private _Bon_Id As Integer

        Public Property Z_KASSE_ID As String
        Public Property Z_Erstellung As String
        Public Property Z_Nr As String
        Public Property Bon_Id As String
            Get
                Return CStr(_Bon_Id)
            End Get
            Set(value As String)
                _Bon_Id = CInt(value)
            End Set
        End Property
        Public Property TSE_ID As String
        Public Property TSE_TaNr As Integer
        Public Property TSE_TA_Start As String
        Public Property TSE_TA_Ende As String
        Public Property TSE_TA_Vorgangsart As String
        Public Property TSE_TA_SigZ As Integer
        Public Property TSE_TA_Sig As String
        Public Property TSE_TA_Fehler As String
        Public Property TSE_Vorgangsdaten As String
    End Class
End Namespace
