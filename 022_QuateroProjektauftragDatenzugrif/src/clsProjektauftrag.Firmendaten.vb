Partial Public Class clsProjektauftrag

    ''' <summary>
    ''' The supplier's own data for the e-invoice note: company name, address, management,
    ''' register court and number, VAT id and tax number from the company settings, one per line;
    ''' empty entries are left out.
    ''' </summary>
    Private Function GetFirmenContent() As String
        Dim Zeilen As New List(Of String) From {
            Trim(Quatero.Basis.Firmendaten.Bezeichnung_1 & " " & Quatero.Basis.Firmendaten.Bezeichnung_2),
            Quatero.Basis.Firmendaten.Straße,
            Trim(Quatero.Basis.Firmendaten.PLZ & " " & Quatero.Basis.Firmendaten.Ort),
            If(Quatero.Basis.Firmendaten.Geschaeftsfuehrung = "", "", "Geschäftsführer: " & Quatero.Basis.Firmendaten.Geschaeftsfuehrung),
            Trim(Quatero.Basis.Firmendaten.Registergericht & " " & Quatero.Basis.Firmendaten.HRB_Nr),
            If(Quatero.Basis.Firmendaten.UStIdNr = "", "", "USt-IdNr.: " & Quatero.Basis.Firmendaten.UStIdNr),
            If(Quatero.Basis.Firmendaten.Steuernummer = "", "", "Steuernummer: " & Quatero.Basis.Firmendaten.Steuernummer)}
        Return String.Join(vbCrLf, Zeilen.Where(Function(Z) Z <> ""))
    End Function
End Class

Partial Public Class clsProjektauftrag

    ''' <summary>
    ''' After a document's other data were written or its number changed (status AAuftragStatus,
    ''' key ASonstKey), the cached tables of other data are dropped; they are read again from the
    ''' database on the next access, with the entries filed under the current key.
    ''' </summary>
    Public Sub ReloadSonstDaten(ByVal AAuftragStatus As evrovanProjektauftrag.TypAuftragStatus, ByVal ASonstKey As String)
        objDTAuftragSonstDaten = Nothing
        objWeitereAuftragdaten = Nothing
    End Sub
End Class
