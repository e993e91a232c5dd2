' Checks whether an order or a subscription receipt row has what a bank direct debit needs: direct
' debit switched on, a BIC of 8 to 11 characters, an IBAN of 14 to 34 characters, and a mandate
' reference. Each failed check sets OK to False and appends one line to Meldung, so the caller
' gets every problem at once. When any line was added, the row's Nummer is put at the head of
' Meldung.
Imports Quatero.Basis
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank

Public Class BankeinzugChecker
    Public Sub New(Kopf As Faktura.Daten.KleinteilKopf.KleinteilKopfRow)

        ' OK starts as True from its field initializer, so only failed checks change it.
        If Kopf.BankEinzug = False Then
            OK = False
            Meldung &= $"- Bankeinzug nicht aktiviert{vbNewLine}"
        End If

        If UtilString.IsStringLeer(Kopf.BIC) Then
            OK = False
            Meldung &= $"- BIC nicht hinterlegt{vbNewLine}"
        ElseIf Kopf.BIC.Length < 8 Or Kopf.BIC.Length > 11 Then
            OK = False
            Meldung &= $"- BIC zu lang oder zu kurz. Muss zwischen 8 und 11 Zeichen lang sein.{vbNewLine}"
        End If

        If UtilString.IsStringLeer(Kopf.IBAN) Then
            OK = False
            Meldung &= $"- IBAN nicht hinterlegt{vbNewLine}"
        ElseIf Kopf.IBAN.Length < 14 Or Kopf.IBAN.Length > 34 Then
            OK = False
            Meldung &= $"- IBAN zu lang oder zu kurz. Muss zwischen 14 und 34 Zeichen lang sein.{vbNewLine}"
        End If

        ' The order's own Mandatsreferenz is enough. Only when it is empty is the customer record
        ' read, and its SEPAMandatsreferenz must then be set.
        If UtilString.IsStringLeer(Kopf.Mandatsreferenz) Then
            Dim KundenR As New Adressen.Allgemein.Adresse(Kopf.KundenNummer, Adressen.Allgemein.AdrGruppe.Kunden)
            KundenR.Nachlesen()

            If UtilString.IsStringLeer(KundenR.SEPAMandatsreferenz) Then
                OK = False
                Meldung &= $"- Es wurde keine Mandatsreferenz hinterlegt{vbNewLine}"
            End If
        End If

        If Not UtilString.IsStringLeer(Meldung) Then
            ' Example: for Nummer 4711 with a missing BIC the text becomes "Vorgang 4711:", a
            ' blank line, then "- BIC nicht hinterlegt".
            Meldung = $"Vorgang {Kopf.Nummer}:{vbNewLine}{vbNewLine}{Meldung}"
        End If
    End Sub

    Public Sub New(Kopf As Abo.Daten.clsDaten_BuchAbos_WarenEingang_Row)

        If Kopf.BankEinzug = False Then
            OK = False
            Meldung &= $"- Bankeinzug nicht aktiviert{vbNewLine}"
        End If

        If UtilString.IsStringLeer(Kopf.BIC) Then
            OK = False
            Meldung &= $"- BIC nicht hinterlegt{vbNewLine}"
        ElseIf Kopf.BIC.Length < 8 Or Kopf.BIC.Length > 11 Then
            OK = False
            Meldung &= $"- BIC zu lang oder zu kurz. Muss zwischen 8 und 11 Zeichen lang sein.{vbNewLine}"
        End If

        If UtilString.IsStringLeer(Kopf.IBAN) Then
            OK = False
            Meldung &= $"- IBAN nicht hinterlegt{vbNewLine}"
        ElseIf Kopf.IBAN.Length < 14 Or Kopf.IBAN.Length > 34 Then
            OK = False
            Meldung &= $"- IBAN zu lang oder zu kurz. Muss zwischen 14 und 34 Zeichen lang sein.{vbNewLine}"
        End If

        ' Unlike the order version, the customer record is always read here, and only its
        ' SEPAMandatsreferenz counts.
        Dim KundenR As New Adressen.Allgemein.Adresse(Kopf.KundenNummer, Adressen.Allgemein.AdrGruppe.Kunden)
        KundenR.Nachlesen()

        If UtilString.IsStringLeer(KundenR.SEPAMandatsreferenz) Then
            OK = False
            Meldung &= $"- Es wurde keine Mandatsreferenz im Kundenstamm hinterlegt{vbNewLine}"
        End If

        If Not UtilString.IsStringLeer(Meldung) Then
            Meldung = $"Vorgang {Kopf.Nummer}:{vbNewLine}{vbNewLine}{Meldung}"
        End If
    End Sub

    Private _OK As Boolean = True
    Public Property OK As Boolean
        Get
            Return _OK
        End Get
        Set(value As Boolean)
            _OK = value
        End Set
    End Property

    Private _Meldung As String = ""
    Public Property Meldung As String
        Get
            Return _Meldung
        End Get
        Set(value As String)
            _Meldung = value
        End Set
    End Property

End Class
