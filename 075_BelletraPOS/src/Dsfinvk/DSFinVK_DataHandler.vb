' Keeps shared state for the DSFinV-K export: the fiskaly clients for each TSS version, a cache of
' TSS records, and running totals keyed by GV type and by payment type. getTseData first looks up
' a TSE by its ID in the cache. On a miss it asks the client that getKassenSichV_Client picks and
' caches the result, and getTseID turns that into a position in the cache. The add_ methods add
' amounts into the shared lists. All fields are Shared and persist between export runs, so
' ResetSummen has to be called before new totals are collected.
Imports Belletra.Basis.GlobaleVariablen.TssVersionType
Imports Belletra.POS.FiskalyConnector
Imports Belletra.POS.FiskalyConnector.Datenklassen
Namespace Dsfinvk
Public Class DSFinVK_DataHandler


    Public Shared _KassenSichV_ClientV1 As FiskalyClientV1
    ''' <summary>
    ''' Cache of TSS records in insertion order; getTseID reports positions in this list, so
    ''' removing or reordering entries would change the numbers it returns.
    ''' </summary>
    Private Shared TseList As New List(Of FiskalyTss)
    Public Shared GvTyp_Summen As New List(Of Models.Z_Gv_Typ)
    Public Shared Zahlart_Summen As New List(Of Models.Z_Zahlart)
    Public Shared _KassenSichV_ClientV2 As New FiskalyClientV2
    ''' <summary>
    ''' Default target folder; DoExport replaces it with the Kasse-DSFinV-K subfolder whenever a
    ''' non-empty export folder is given.
    ''' </summary>
    Public Shared ExportFolder As String = "C:\TEMP\DSFinV-K\"

    ''' <summary>
    ''' Replaces both total lists with new empty ones so amounts from an earlier export in the same
    ''' process are not carried over.
    ''' </summary>
    Public Shared Sub ResetSummen()
        Zahlart_Summen = New List(Of Models.Z_Zahlart)
        GvTyp_Summen = New List(Of Models.Z_Gv_Typ)
    End Sub

    ''' <summary>
    ''' An explicit V1 or V2 selects that client; any other version value falls back to the global
    ''' Fiskaly_TssVersion setting. The V1 client is constructed only on first need and then reused,
    ''' while the V2 client exists from class initialisation.
    ''' </summary>
    Public Shared Function getKassenSichV_Client(ByVal Version As Basis.GlobaleVariablen.TssVersionType) As FiskalyClient
        Select Case Version
            Case TssVersionV1
                If _KassenSichV_ClientV1 Is Nothing Then
                    _KassenSichV_ClientV1 = New FiskalyClientV1
                End If
                Return _KassenSichV_ClientV1

            Case TssVersionV2
                Return _KassenSichV_ClientV2

            Case Else
                If Basis.Variables.GlobalVar.Fiskaly_TssVersion = Basis.GlobaleVariablen.TssVersionType.TssVersionV1 Then
                    If _KassenSichV_ClientV1 Is Nothing Then
                        _KassenSichV_ClientV1 = New FiskalyClientV1
                    End If
                    Return _KassenSichV_ClientV1
                Else
                    Return _KassenSichV_ClientV2
                End If

        End Select
    End Function


    Public Shared Function getTseData(ByVal TseID) As FiskalyTss
        ' A null or empty ID yields Nothing without touching the cache or calling a client.
        If TseID Is Nothing OrElse TseID = "" Then
            Return Nothing
        Else
            Dim data As FiskalyTss = Nothing
            If TseList Is Nothing Then
                TseList = New List(Of FiskalyTss)
            End If

            ' With an empty cache the fetched record is added as it is, and the first cache entry
            ' is returned.
            If TseList.Count = 0 Then
                Dim tssVersion = FiskalyClient.GetTssVersionByTseGUid(TseID)

                data = getKassenSichV_Client(tssVersion).GetTSS(TseID)
                ' When the service returns nothing and Modus_KeineLiveDaten is set, a placeholder
                ' record stands in for the TSE.
                If data Is Nothing And Basis.Variables.GlobalVar.Modus_KeineLiveDaten Then
                    data = getTestModusTSE(TseID)
                End If
                TseList.Add(data)
                Return TseList(0)
            Else
                ' Matches by comparing the string form of each cached Id with the given ID; any
                ' exception during the search counts as a miss.
                Try
                    Dim item = TseList.Where(Function(t) t.Id.ToString.Equals(TseID)).Select(Function(n As FiskalyTss) n).FirstOrDefault
                    data = item
                Catch ex As Exception
                    data = Nothing
                End Try
                If data Is Nothing Then
                    Dim tssVersion = FiskalyClient.GetTssVersionByTseGUid(TseID)
                    Dim vData = getKassenSichV_Client(tssVersion).GetTSS(TseID)
                    If data Is Nothing And Basis.Variables.GlobalVar.Modus_KeineLiveDaten Then
                        vData = getTestModusTSE(TseID)
                    End If
                    ' Only non-null records are cached in this branch, so a TSE that could not be
                    ' resolved is requested again on the next call.
                    If vData IsNot Nothing Then
                        TseList.Add(vData)
                    End If
                    Return vData
                Else
                    Return data
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds a placeholder TSS that carries the real ID and the text TESTMODUS in its certificate,
    ''' key, encoding and signature fields.
    ''' </summary>
    Private Shared Function getTestModusTSE(ByVal TseID As String) As FiskalyTss
        Dim data As New FiskalyTss
        data.Id = TseID
        data.Certificate = "TESTMODUS"
        data.PublicKey = "TESTMODUS"
        data.TransactionDataEncoding = "TESTMODUS"
        data.PublicKey = "TESTMODUS"
        data.CertificateSerial = "TESTMODUS"
        data.SignatureAlgorithm = "TESTMODUS"
        data.SignatureTimestampFormat = "TESTMODUS"
        Return data
    End Function


    ''' <summary>
    ''' Returns the 1-based position of the TSE in the cache, or 0 when it cannot be resolved. For
    ''' example, the second distinct TSE looked up gets 2. The lookup may add the TSE to the cache
    ''' first.
    ''' </summary>
    Public Shared Function getTseID(ByVal TseID As String) As Object
        Dim tseData = getTseData(TseID)
        If tseData IsNot Nothing Then
            Return TseList.IndexOf(tseData) + 1
        End If
        Return 0
    End Function

    Public Shared Sub add_GvTyp_Betrag(ByVal GVTyp As String, ByVal BetragBrutto As Double, ByVal BetragNetto As Double, ByVal BetragUst As Double, ByVal Ust_Schluessel As Integer, Z_Kasse_ID As String, z_Nr As Integer, Z_Erstellung As String)
        If GvTyp_Summen Is Nothing Then
            GvTyp_Summen = New List(Of Models.Z_Gv_Typ)
        End If
        ' Totals are keyed by GV type, Kasse ID, Z number, Z creation and tax key, so the same GV
        ' type under two tax keys produces two entries.
        Dim item = GvTyp_Summen.Where(Function(t) t.GV_TYP = GVTyp And t.Z_KASSE_ID = Z_Kasse_ID And t.Z_Nr = z_Nr And t.Z_Erstellung = Z_Erstellung And t.UST_SCHLUESSEL = Ust_Schluessel).Select(Function(n As Models.Z_Gv_Typ) n).FirstOrDefault
        If item Is Nothing Then
            item = New Models.Z_Gv_Typ
            item.GV_TYP = GVTyp
            item.Z_UMS_BRUTTO = BetragBrutto
            item.Z_UMS_NETTO = BetragNetto
            item.Z_UST = BetragUst
            item.Z_KASSE_ID = Z_Kasse_ID
            item.Z_Nr = z_Nr
            item.UST_SCHLUESSEL = Ust_Schluessel
            item.Z_Erstellung = Z_Erstellung
            GvTyp_Summen.Add(item)
        Else
            ' An existing entry accumulates, e.g. gross 10.00 followed by 5.00 for the same key
            ' leaves 15.00.
            item.Z_UMS_BRUTTO += BetragBrutto
            item.Z_UMS_NETTO += BetragNetto
            item.Z_UST += BetragUst
        End If
    End Sub

    Public Shared Sub add_Zahlart_Betrag(ByVal zahlung As Models.Bonkopf_Zahlarten)
        If Zahlart_Summen Is Nothing Then
            Zahlart_Summen = New List(Of Models.Z_Zahlart)
        End If
        ' Payment totals are keyed by type, name, Kasse ID, Z number and Z creation, and only
        ' BasisWaeh_Betrag is summed.
        Dim item = Zahlart_Summen.FirstOrDefault(Function(n) n.ZAHLART_TYP = zahlung.Zahlart_Typ AndAlso n.ZAHLART_NAME = zahlung.Zahlart_Name AndAlso n.Z_KASSE_ID = zahlung.Z_KASSE_ID AndAlso n.Z_Nr = zahlung.Z_Nr AndAlso n.Z_Erstellung = zahlung.Z_Erstellung)
        If item Is Nothing Then
            item = New Models.Z_Zahlart
            item.Z_KASSE_ID = zahlung.Z_KASSE_ID
            item.Z_Nr = zahlung.Z_Nr
            item.Z_Erstellung = zahlung.Z_Erstellung
            item.ZAHLART_NAME = zahlung.Zahlart_Name
            item.ZAHLART_TYP = zahlung.Zahlart_Typ
            item.Z_ZAHLART_BETRAG = zahlung.BasisWaeh_Betrag
            Zahlart_Summen.Add(item)
        Else
            item.Z_ZAHLART_BETRAG += zahlung.BasisWaeh_Betrag
        End If
    End Sub

End Class
End Namespace
