' Builds two SEPA XML documents in memory: a direct-debit file in which the company is the
' creditor and a credit-transfer file in which the company is the debtor. The constructor fills
' both headers from the company data. The Add methods then append one transaction per invoice,
' subscription or credit note. The get…XML methods serialize everything added so far. Callers must
' follow that order: getInstance, then the Add calls, then the XML calls.
Imports Belletra.Abo.Daten
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables
Imports Belletra.Faktura.Daten

Public Class SepaExporter

    ''' <summary>
    ''' Both transfer objects live as long as this instance and gather every transaction added to
    ''' it.
    ''' </summary>
    Private objLastschriftAusgang As SepaWriter.SepaDebitTransfer = New SepaWriter.SepaDebitTransfer()
    Private objÜberweisungAusgang As SepaWriter.SepaCreditTransfer = New SepaWriter.SepaCreditTransfer
    ''' <summary>
    ''' Field initializers run before the constructor body, so the company data is already loaded
    ''' when the Load methods are called.
    ''' </summary>
    Dim FirmenDaten As Firmierung = GlobalVar.getFirmierung

    Public ReadOnly Property LastschriftAusgang As SepaWriter.SepaDebitTransfer
        Get
            Return objLastschriftAusgang
        End Get
    End Property
    Public ReadOnly Property ÜberweisungAusgang As SepaWriter.SepaCreditTransfer
        Get
            Return objÜberweisungAusgang
        End Get
    End Property

    ''' <summary>
    ''' Private, so instances come only from getInstance.
    ''' </summary>
    Private Sub New()
        LoadLastschriftFirmendaten()
        LoadÜberweisungFirmendaten()
    End Sub
    ''' <summary>
    ''' Each call returns a new exporter, so transactions are never shared between instances.
    ''' </summary>
    Public Shared Function getInstance() As SepaExporter
        Return New SepaExporter()
    End Function
    Public Function LoadLastschriftFirmendaten() As SepaWriter.SepaDebitTransfer

        ' The check only shows a message. Execution goes on and the header is filled with whatever
        ' empty values are present.
        If UtilString.IsStringLeer(FirmenDaten.BIC) OrElse UtilString.IsStringLeer(FirmenDaten.IBAN) OrElse UtilString.IsStringLeer(FirmenDaten.KreditorIdentifier) Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show($"Unter Vorgabewerte ->Eigene Firmendaten ist keine IBAN, BIC oder der Kreditoridentifier eingetragen.{vbCrLf}Erstellung der SEPA-Bankdatei nicht möglich")
        End If

        LastschriftAusgang.CreationDate = Now
        LastschriftAusgang.InitiatingPartyName = FirmenDaten.Name
        ' The id is derived only from the company IBAN, so every export for that IBAN carries the
        ' same MessageIdentification.
        LastschriftAusgang.MessageIdentification = $"MSGID-{FirmenDaten.IBAN}"
        LastschriftAusgang.PersonId = FirmenDaten.KreditorIdentifier
        ' Uses the current time as text in the current culture's default format.
        LastschriftAusgang.PaymentInfoId = Now.ToString
        LastschriftAusgang.LocalInstrumentCode = "CORE"
        ' The requested collection date is always six days after creation.
        LastschriftAusgang.RequestedExecutionDate = Now.AddDays(6)

        Dim CreditorIBan As New SepaWriter.SepaIbanData
        With CreditorIBan
            .Name = FirmenDaten.Name
            .Iban = FirmenDaten.IBAN
            .Bic = FirmenDaten.BIC
            .Address = New SepaWriter.SepaPostalAddress
            .Address.AdrLine = New List(Of String)
            .Address.AdrLine.Add(FirmenDaten.Straße)
            ' The second address line joins postcode and city with a single space.
            .Address.AdrLine.Add(FirmenDaten.PLZ & " " & FirmenDaten.Ort)
        End With
        LastschriftAusgang.Creditor = CreditorIBan
        Return LastschriftAusgang
    End Function
    ''' <summary>
    ''' Mirrors the direct-debit header with the company as debtor, but sets no LocalInstrumentCode
    ''' or PersonId.
    ''' </summary>
    Public Function LoadÜberweisungFirmendaten() As SepaWriter.SepaCreditTransfer


        ÜberweisungAusgang.CreationDate = Now
        ÜberweisungAusgang.InitiatingPartyName = FirmenDaten.Name
        ÜberweisungAusgang.MessageIdentification = $"MSGID-{FirmenDaten.IBAN}"
        ÜberweisungAusgang.PaymentInfoId = Now.ToString
        ÜberweisungAusgang.RequestedExecutionDate = Now.AddDays(6)

        Dim Debtor As New SepaWriter.SepaIbanData
        With Debtor
            .Name = FirmenDaten.Name
            .Iban = FirmenDaten.IBAN
            .Bic = FirmenDaten.BIC
            .Address = New SepaWriter.SepaPostalAddress
            .Address.AdrLine = New List(Of String)
            .Address.AdrLine.Add(FirmenDaten.Straße)
            .Address.AdrLine.Add(FirmenDaten.PLZ & " " & FirmenDaten.Ort)
        End With
        ÜberweisungAusgang.Debtor = Debtor
        Return ÜberweisungAusgang
    End Function
    ''' <summary>
    ''' Returns False without adding anything when BankeinzugChecker rejects the header or when the
    ''' document is a Gutschrift_Reklamation.
    ''' </summary>
    Public Function AddRechnungLastschrift(ByVal Kopf As KleinteilKopf.KleinteilKopfRow) As Boolean

        Dim testBankData As New BankeinzugChecker(Kopf)
        If testBankData.OK = False Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show($"Beim Schreiben der SEPA-Datei ist ein Fehler aufgetreten.{vbCrLf}{testBankData.Meldung}")
            Return False
        End If

        Dim newTransfer As New SepaWriter.SepaDebitTransferTransaction
        newTransfer.EndToEndId = "NOTPROVIDED"
        newTransfer.Amount = Kopf.RechnungsBetrag
        newTransfer.Currency = "EUR"

        Dim Debitor As New SepaWriter.SepaIbanData
        With Debitor
            .Iban = Kopf.IBAN
            .Bic = Kopf.BIC
            .Name = Kopf.SuchName
        End With
        newTransfer.Debtor = Debitor
        ' Every debit is marked as recurring (RCUR), never as a first or one-off collection.
        newTransfer.SequenceType = SepaWriter.SepaSequenceType.RCUR

        ' The mandate reference comes from the header when it has one. Otherwise the customer
        ' address is read to get the reference stored there.
        If Not UtilString.IsStringLeer(Kopf.Mandatsreferenz) Then
            newTransfer.MandateIdentification = Kopf.Mandatsreferenz
        Else
            Dim tempAdr As New BelleTra.Adressen.Allgemein.Adresse(Kopf.KundenNummer, Kopf.Gruppe)
            tempAdr.Nachlesen()
            newTransfer.MandateIdentification = tempAdr.SEPAMandatsreferenz
        End If

        newTransfer.DateOfSignature = DateTime.Now


        If Kopf.Art = Faktura.Daten.ART_Ausgangsrechnung Then
            ' If AboRechnungsNummer is empty, the transaction is still added but carries no
            ' remittance text.
            If Not UtilString.IsStringLeer(Kopf.AboRechnungsNummer) Then
                newTransfer.RemittanceInformation = $"Rechnung RG: {Kopf.AboRechnungsNummer}"
                ' For example, AboRechnungsNummer "4711" with Nummer 12 gives "Rechnung RG: 4711
                ' VNR 12". A non-numeric value such as "A-4711" gives only "Rechnung RG: A-4711".
                If IsNumeric(Kopf.AboRechnungsNummer) Then
                    newTransfer.RemittanceInformation &= $" VNR {Kopf.Nummer}"
                End If
            End If
        ElseIf Kopf.Art = Faktura.Daten.ART_Gutschrift_Reklamation Then
            Return False
        Else
            newTransfer.RemittanceInformation = $"Rechnung RG: {Kopf.RechnungNummer}"
            If IsNumeric(Kopf.RechnungNummer) Then
                newTransfer.RemittanceInformation &= $" VNR {Kopf.Nummer}"
            End If
        End If

        LastschriftAusgang.AddDebitTransfer(newTransfer)
        Return True
    End Function
    ''' <summary>
    ''' Reports failures through a BaseResult message rather than a message box, so the caller
    ''' decides how to show them.
    ''' </summary>
    Public Function AddAboLastschrift(ByVal Kopf As clsDaten_BuchAbos_WarenEingang_Row) As BaseResult

        With Kopf
            If UtilString.IsStringLeer(.IBAN) Then
                Return New BaseResult(False, $"IBAN für AboNr {CStr(Kopf.Nummer)} nicht befüllt")
            End If
            If UtilString.IsStringLeer(.BIC) Then
                Return New BaseResult(False, $"BIC für AboNr {CStr(Kopf.Nummer)} nicht befüllt")
            End If
            If UtilString.IsStringLeer(.Suchname) Then
                Return New BaseResult(False, $"Suchname für AboNr {CStr(Kopf.Nummer)} nicht befüllt")
            End If
        End With
        ' The mandate reference is always taken from the stored customer address, because the
        ' subscription row provides none.
        Dim tempAdr As New BelleTra.Adressen.Allgemein.Adresse(Kopf.KundenNummer, Kopf.Gruppe)
        tempAdr.Nachlesen()

        Dim newTransfer As New SepaWriter.SepaDebitTransferTransaction
        newTransfer.EndToEndId = "NOTPROVIDED"
        newTransfer.Amount = Kopf.Vk1
        newTransfer.Currency = "EUR"

        Dim Debitor As New SepaWriter.SepaIbanData
        With Debitor
            ' Exceptions raised while assigning the IBAN or BIC are turned into a failed result,
            ' so no transaction is added.
            Try
                .Iban = Kopf.IBAN
            Catch ex As Exception
                Return New BaseResult(False, $"IBAN für AboNr {CStr(Kopf.Nummer)} nicht valide. Grund:{vbCrLf}" & ex.Message)
            End Try
            Try
                .Bic = Kopf.BIC
            Catch ex As Exception
                Return New BaseResult(False, $"BIC für AboNr {CStr(Kopf.Nummer)} nicht valide. Grund:{vbCrLf}" & ex.Message)
            End Try
            .Name = Kopf.Suchname
        End With
        newTransfer.Debtor = Debitor
        newTransfer.SequenceType = SepaWriter.SepaSequenceType.RCUR
        newTransfer.MandateIdentification = tempAdr.SEPAMandatsreferenz
        newTransfer.DateOfSignature = DateTime.Now
        ' Line breaks become spaces so the remittance text stays on one line. CRLF is replaced
        ' first, so each break turns into a single space, not two.
        newTransfer.RemittanceInformation = Kopf.Bemerkung.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        LastschriftAusgang.AddDebitTransfer(newTransfer)
        Return New BaseResult(True)
    End Function
    ''' <summary>
    ''' Only documents with Art = 8 are added. For any other Art, the transaction built above is
    ''' discarded and False is returned.
    ''' </summary>
    Public Function AddGutschriftÜberweisung(ByVal Kopf As KleinteilKopf.KleinteilKopfRow) As Boolean
        Dim newTransfer As New SepaWriter.SepaCreditTransferTransaction
        newTransfer.EndToEndId = "NOTPROVIDED"
        newTransfer.Amount = Kopf.RechnungsBetrag
        newTransfer.Currency = "EUR"

        Dim Creditor As New SepaWriter.SepaIbanData
        With Creditor
            .Iban = Kopf.IBAN
            .Bic = Kopf.BIC
            .Name = Kopf.SuchName
        End With
        newTransfer.Creditor = Creditor

        If Kopf.Art = 8 Then
            newTransfer.RemittanceInformation = $"Gutschrift GS: {Kopf.RGGutschriftsNummer}"
            ' The VNR suffix is appended only when the credit note number is numeric, the same as
            ' for invoices.
            If IsNumeric(Kopf.RGGutschriftsNummer) Then
                newTransfer.RemittanceInformation &= $" VNR {Kopf.Nummer}"
            End If
        Else
            Return False
        End If
        ÜberweisungAusgang.AddCreditTransfer(newTransfer)
        Return True
    End Function
    ''' <summary>
    ''' Serializes the debits added so far; calling it twice without new Add calls gives the same
    ''' transactions.
    ''' </summary>
    Public Function getLastschriftXML() As String
        Return LastschriftAusgang.AsXmlString()
    End Function
    Public Function getÜberweisungXML() As String
        Return ÜberweisungAusgang.AsXmlString()
    End Function
End Class
