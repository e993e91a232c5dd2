' Creates and deletes Abschlag invoices of a project order, and exposes three order-level
' settings. AbschlagsrechnungAnlegen adds a row to objDTABRechnungen, wraps it in a model in
' ListeABRechnungen, saves it through a new Auftrag_RechnungenTableAdapter, enters default print
' texts and raises DetailVorgangAngelegt. AbschlagsrechnungLöschen removes the row, its status
' texts and its positions. It then picks a new current invoice, renumbers LfdNr and raises
' DetailVorgangGelöscht. The properties read and write AuftragDaten and report changes through
' PropertyChanged.
Option Compare Text
Option Strict Off

Imports Quatero.Basis
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen.enuBasisDetail

Imports Quatero.Basis.Datentypen

Imports Quatero.Adressen.Allgemein

Imports Quatero.Artikel
Imports Quatero.Artikel.Daten

Imports Quatero.ProjektRegieauftrag.Basis

Imports Quatero.Regieauftrag.Datenzugriff.clsRegieauftrag
Imports Quatero.Regieauftrag.Datenzugriff.clsRegieauftrag.enuRegieTyp


Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Terminplaner.Allgemein

Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters
Imports enuVorschauPositionsTyp = Quatero.Basis.Datentypen.enuVorschauPositionsTyp

Imports Quatero.GOBD.Interfaces


Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.IxmeTo

Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements Quatero.ProjektRegieauftrag.Basis.IProjektRegieVorgang
    Implements IZUGFeRDErzeugung
    Implements IDisposable
    Implements IZUGFeRD_DateianhangVerarbeitung

    Public Function AbschlagsrechnungAnlegen(ByVal RechnungNr As String) As Boolean
        Dim objAdapter As New Auftrag_RechnungenTableAdapter
        Dim strTestDruck As String
        Dim strArtikelNrDruck As String() = New String(3) {}
        Dim strRechErluterung As String

        strTestDruck = "" 'Nach dem neuen Konzept immer falsch

        ' The explanation text is built from the invoice number and today's date, the same date
        ' the row is given.
        strRechErluterung = GlobaleVorgaben.ABRechErläuterungAufbauen(RechnungNr, Date.Today)
        ' Amounts start at zero and the tax rate is stored as a fraction, so UST 19 becomes 0.19.
        ' The counter account comes from the project settings for the Abschlag invoice status.
        Dim RechDS = objDTABRechnungen.AddAuftrag_RechnungenRow(AuftragNr, Date.Today, strRechErluterung,
                 0.00, 0, Hauswaehrung, Druckwaehrung, 0.0, 0.0, strTestDruck, 0.0, AB_Netto, 0.0, RechnungNr,
                 UST / 100, String.Empty, String.Empty, MWST, False, evrovanProjektauftrag.ProjektVorgaben.GetGegenKonto(TypAuftragStatus.StatusAbschlagRechnung, False), Wechselkurs, WechselkursPJWaehrung, 0, 0, 0)
        Dim RechnungModel = CreateABRechnungModel(RechDS)
        ' A Sachbearbeiter is set only when the per-status setting is on. It is then either the
        ' logged-in user or the configured default.
        If ProjektRegieVorgaben.AUFTR_SachbearbProStatus Then
            If ProjektRegieVorgaben.AUFTR_ProgBenutzerAlsSachbearbeiter Then
                RechnungModel.Sachbearbeiter = ZugriffRecht.GetCurrentUserName
            Else
                RechnungModel.Sachbearbeiter = ProjektRegieVorgaben.AUFTR_Sachbearbeiter
            End If
        End If
        ListeABRechnungen.Add(RechnungModel)

        ' The new row is saved before the default print texts are entered for the same order,
        ' status and invoice number.
        objAdapter.Update(objDTABRechnungen)


        evrovanProjektauftrag.AuftragDefaultDrucktexteEintragen(AuftragNr, TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)
        AfterAbschlagsrechnungAnlegen(RechnungNr)
        RaiseEvent DetailVorgangAngelegt(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)

        Return True
    End Function

    Public Sub AbschlagsrechnungLöschen(ByVal RechnungNr As String)
        Dim objAdapter As New Auftrag_RechnungenTableAdapter
        ' The current invoice is cleared first if it is the one being deleted, so it never points
        ' at a removed model.
        If objAktABRechnung IsNot Nothing AndAlso objAktABRechnung.RechnungNr = RechnungNr Then AktABRechnung = Nothing
        For Each RechnungModel As clsABRechnungModel In ListeABRechnungen
            If RechnungModel.Row.RechnungNr = RechnungNr Then
                ListeABRechnungen.Remove(RechnungModel)
                RechnungModel.Row.Delete()
                ' The print texts for this status and invoice number are deleted and saved right
                ' away, separately from the invoice table.
                With TexteZuStatus(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)
                    .objRow.Delete()
                    .SaveChanges()
                End With

                ' Leaving the loop right after Remove stops enumeration over the changed list.
                Exit For
            End If
        Next
        ' This first Update writes the deletion before positions are removed and rows renumbered.
        objAdapter.Update(objDTABRechnungen)

        RemovePositionenZuStatus(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)

        ' With no current invoice left, the last remaining model in the list becomes current.
        If objAktABRechnung Is Nothing AndAlso ListeABRechnungen.Count > 0 Then
            objAktABRechnung = ListeABRechnungen.Item(ListeABRechnungen.Count - 1)
        End If

        ' LfdNr counts down from the table count, so the first list entry gets the highest number.
        ' For example, three remaining rows get 3, 2, 1.
        Dim iLfdNr As Integer = DTABRechnungen.Count

        For Each RechnungModel As clsABRechnungModel In ListeABRechnungen
            RechnungModel.Row.LfdNr = iLfdNr
            iLfdNr -= 1
        Next

        ' A second Update saves the renumbered LfdNr values.
        objAdapter.Update(objDTABRechnungen)
        RaiseEvent DetailVorgangGelöscht(TypAuftragStatus.StatusAbschlagRechnung, RechnungNr)
    End Sub

    ''' <summary>
    ''' Lets other code raise this class's DetailVorgangGelöscht event for any status and key.
    ''' </summary>
    Public Sub RaiseEvent_DetailVorgangGelöscht(ByVal AuftragStatus As TypAuftragStatus, ByVal SonstKey As String)
        RaiseEvent DetailVorgangGelöscht(AuftragStatus, SonstKey)
    End Sub

    Public Property DebitorenAbgleich As Integer
        Get
            Return AuftragDaten.DebitorenAbgleich
        End Get
        Set(ByVal objNewValue As Integer)
            ' Negative values are ignored silently and raise no PropertyChanged.
            If objNewValue >= 0 Then
                AuftragDaten.DebitorenAbgleich = objNewValue
                PropertyChanged("DebitorenAbgleich")
            End If
        End Set
    End Property

    Public Property ErweiterteABRechnungsausgabe As Boolean
        Get
            Return AuftragDaten.ErweiterteABRechnungsausgabe
        End Get
        Set(ByVal value As Boolean)
            AuftragDaten.ErweiterteABRechnungsausgabe = value
            PropertyChanged("ErweiterteABRechnungsausgabe")
        End Set
    End Property

    Public Property DrucktexteLKZ As String
        Get
            Return AuftragDaten.DrucktexteLKZ
        End Get
        Set(ByVal objNewValue As String)
            AuftragDaten.DrucktexteLKZ = objNewValue
            PropertyChanged("DrucktexteLKZ")
            ' The cached standard texts are dropped so texts for the previous DrucktexteLKZ are
            ' not kept.
            objDruckStandardtexte = Nothing
        End Set
    End Property

End Class
