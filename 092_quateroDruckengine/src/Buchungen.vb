Imports Quatero.ProjektRegieauftrag.Basis

Namespace Buchungen

    ''' <summary>
    ''' What is to be posted for one printed invoice (IVorgangBuchungsdaten) after printing: to the
    ''' debtors, the customer statistics, the project administration and the cost control, as chosen
    ''' in frmProjektRegieBuchenFrage.
    ''' </summary>
    Public Class evrovanBuchungVorgang
        Public ReadOnly Property Vorgang As IVorgangBuchungsdaten
        Public Property DebitorBuchen As Boolean
        Public Property DebitorBemerkung As String = ""
        Public Property DebitorExtBemerkung As String = ""
        Public Property DebitorBankeinzug As Boolean
        Public Property StatistikBuchen As Boolean
        Public Property StatistikBemerkung As String = ""
        Public Property InProjektverwaltungBuchen As Boolean
        Public Property KostenüberwachungBuchen As Boolean
        Public Property VorAbzugAbschlagBuchen As Boolean
        Public Property RegievorgaengeAbschliessen As Boolean
        Public Property Regievorgaenge As New List(Of Quatero.Projektauftrag.Datenzugriff.clsRegieVorgang)

        Public Sub New(ByVal V As IVorgangBuchungsdaten)
            Vorgang = V
        End Sub

        Public ReadOnly Property VorgangNr As String
            Get
                Return Vorgang.AuftragNr
            End Get
        End Property
        Public ReadOnly Property VorgangStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus
            Get
                Return Vorgang.AuftragStatus
            End Get
        End Property
        Public ReadOnly Property SonstKey As String
            Get
                Return Vorgang.SonstKey
            End Get
        End Property
        Public ReadOnly Property KostenüberwachungKST As String
            Get
                Return Vorgang.KST
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The postings of one print run: WähleBuchungen asks for each invoice what is to be posted.
    ''' </summary>
    Public Class evrovanBaseBuchung
        Public ReadOnly Property Vorgänge As New List(Of evrovanBuchungVorgang)

        ''' <summary>
        ''' Shows frmProjektRegieBuchenFrage for each invoice and takes its choices; an invoice the
        ''' user does not post gets nothing posted. True when at least one is posted.
        ''' </summary>
        Public Function WähleBuchungen() As Boolean
            Dim blnGebucht As Boolean = False
            For Each V As evrovanBuchungVorgang In Vorgänge
                Using frm As New frmProjektRegieBuchenFrage
                    frm.AktVorgang = V.Vorgang
                    AddHandler frm.cmdBuchen.Click, Sub() frm.DialogResult = DialogResult.OK
                    AddHandler frm.cmdCancel.Click, Sub() frm.DialogResult = DialogResult.Cancel
                    If frm.ShowDialog() = DialogResult.OK Then
                        V.DebitorBuchen = frm.blnBucheDebitoren.Checked
                        V.DebitorBemerkung = frm.DebiBemerkung.Text
                        V.DebitorExtBemerkung = frm.ExterneBemerkung.Text
                        V.DebitorBankeinzug = frm.CheckBox2.Checked
                        V.StatistikBuchen = frm.KundenBuchen.Checked
                        V.StatistikBemerkung = frm.KundenBemerkung.Text
                        V.InProjektverwaltungBuchen = frm.blnBucheProjektverwaltung.Checked
                        V.VorAbzugAbschlagBuchen = frm.SchlußrechOhneABBuchen.Checked
                        V.KostenüberwachungBuchen = frm.CheckBox1.Checked
                        blnGebucht = True
                    End If
                End Using
            Next
            Return blnGebucht
        End Function
    End Class

End Namespace
