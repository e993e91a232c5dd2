Partial Public Class clsAuftragAdresse

    ''' <summary>
    ''' Copies the master address Adr into this order address (and its row when one stands):
    ''' number, names, street, place, contact data, bank and mandate, tax ids and the invoice
    ''' e-mail. The care-of line (zu Händen) is taken over only with ZuHaendenUebernehmen. The
    ''' number is written to the row directly, so the Nummer setter does not read the address again.
    ''' </summary>
    Private Sub ReadFromAdressenRow(ByVal Adr As Quatero.Adressen.Allgemein.Adresse, ByVal ZuHaendenUebernehmen As Boolean)
        If objAuftragAdrRow IsNot Nothing Then
            objAuftragAdrRow.AdrNummer = Adr.Nummer
            objAuftragAdrRow.AdrGruppe = CByte(Adr.Gruppe)
        End If
        Anrede = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Anrede)
        Suchname = Quatero.Basis.Datentypen.UtilString.NZ(Adr.SuchName)
        Name1 = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Name1)
        Name2 = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Name2)
        Name3 = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Name3)
        If ZuHaendenUebernehmen Then ZuHaenden = Quatero.Basis.Datentypen.UtilString.NZ(Adr.zuHänden)
        Strasse = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Strasse)
        PLZ = Quatero.Basis.Datentypen.UtilString.NZ(Adr.PLZ)
        Ort = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Ort)
        Land = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Land)
        Telefon = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Telefon)
        Mobil = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Handy)
        Fax = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Fax)
        eMail = Quatero.Basis.Datentypen.UtilString.NZ(Adr.eMail)
        UStIdent = Quatero.Basis.Datentypen.UtilString.NZ(Adr.UStIdNr)
        Steuernummer = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Steuernummer)
        Bankname = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Bankname)
        Kontoinhaber = Quatero.Basis.Datentypen.UtilString.NZ(Adr.KontoInhaber)
        IBAN = Quatero.Basis.Datentypen.UtilString.NZ(Adr.IBAN)
        BIC = Quatero.Basis.Datentypen.UtilString.NZ(Adr.BIC)
        If Adr.MandatsDatum > #12/31/1899# Then MandatsDatum = Adr.MandatsDatum
        MandatsNummer = Quatero.Basis.Datentypen.UtilString.NZ(Adr.Mandatsnummer)
        eMail_Rechnung = Quatero.Basis.Datentypen.UtilString.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("RechnungsMail", "Adressen", "Gruppe=1 AND Nummer=" & Adr.Nummer), "")
    End Sub
End Class
