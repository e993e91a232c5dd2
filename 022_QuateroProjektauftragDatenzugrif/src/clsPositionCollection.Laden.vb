Partial Public Class clsPositionCollection

    ''' <summary>
    ''' Opens the positions of one document of the order: number, status, key and the calculation
    ''' range are set, then the rows of the status's table are read (between VonLfdNummer and
    ''' BisLfdNummer when given) and made into positions.
    ''' </summary>
    Public Sub SetAuftragDaten(ByVal AAuftragNr As String, ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal ASonstKey As String,
                               ByVal PosKalkEingrenzung As clsPositionenEingrenzung, ByVal ImHintergrundKalkulieren As Boolean,
                               ByVal VonLfdNummer As String, ByVal BisLfdNummer As String)
        MyBase.AuftragNr = AAuftragNr
        AuftragStatus = AAuftragStatus
        PositionenKalkEingrenzung = PosKalkEingrenzung
        ReloadData(ASonstKey, ImHintergrundKalkulieren, VonLfdNummer, BisLfdNummer)
    End Sub

    ''' <summary>
    ''' Reads the positions again for the key ASonstKey: the list is emptied, the rows are loaded
    ''' and appended in their order (their stored OZ stays), and the structure is rebuilt. With
    ''' ImHintergrundKalkulieren the order is then calculated in the background.
    ''' </summary>
    Public Overloads Sub ReloadData(ByVal ASonstKey As String, ByVal ImHintergrundKalkulieren As Boolean, ByVal VonLfdNummer As String, ByVal BisLfdNummer As String)
        MyBase.ReloadData(ImHintergrundKalkulieren)
        Try
            SonstKey = ASonstKey
            Clear()
            PosDataTable = LoadPositionen(VonLfdNummer, BisLfdNummer)
            For Each R As DataRow In PosDataTable.Rows
                Append(CType(CreatePosition(R), clsBaseAuftragPosition), False, False)
            Next
            StrukturdatenAktualisieren()
        Finally
            EndReloadData()
        End Try
        If ImHintergrundKalkulieren Then AuftragImHintergrundKalkulieren()
    End Sub

    ''' <summary>
    ''' Second part of the check for changes made elsewhere, run on the UI thread: the rows are
    ''' read again into the position table, so the comparison that follows sees the stored time
    ''' stamps.
    ''' </summary>
    Private Sub CheckAufFremdupdatezweiterTeil()
        ReloadPositionen()
    End Sub
End Class
