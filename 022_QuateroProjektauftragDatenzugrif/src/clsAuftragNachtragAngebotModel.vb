' Wraps one parent order (clsProjektauftrag) plus an amendment key (NACHTRKZ) as a bindable model
' for editing an offer or amendment. It exposes the edit lock and its reason, the seller and
' clerk, the clerk's address number and looked-up address row, two address objects, and bulk
' operations on the order-confirmation DEL notation collection. A global setting
' (AUFTR_SachbearbProStatus) decides whether seller and clerk are stored per status in the order's
' other-data store or on the order object itself. Setters report changes through the class's own
' PropertyChanged sub, and the clerk setter also notifies the parent order. Option Compare Text
' makes every string comparison here, such as empty checks and the lock-reason check, ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Interfaces
'Model-Klasse für die einzigen Tasks/Formulare (DE_ProjektauftragNachtragAngebot_tq in Quatero.Projektabwicklung.WPF) in der WinEvrovan-Task quatero.auftragsformulare,
'die im Gegensatz zur WinEvrovan-Task Auftragsverwaltung Nachtrag/Angebot haben!
'D.h. Model-Klasse zum Bearbeiten von Angebot/Nachtrag. Name daher irreführend.
Public Class clsAuftragNachtragAngebotModel
    Implements System.ComponentModel.INotifyPropertyChanged
    'weil Zugriffsmethoden voll objekt- und nicht datenbankorientiert geworden. Keine Mischung Auftragsdatenerfassung/Datenbank möglich.
    'Und Auftragsdatenerfassung teilweise einfach nicht alle Informationen die für Datenbankeinträge wichtig sind,
    'daher dieses eigene Model, um notwendige Zusatzzugriffe damit zu machen (und Eventbezogene Inhalte zu vermeiden!)


    Private strNACHTRKZ As String

    ''' <summary>
    ''' Parent order, set only by the two-argument constructor; every member except NACHTRKZ and
    ''' IsNachtragsangebot reads through it.
    ''' </summary>
    Private objProjektauftrag As clsProjektauftrag
    Public ReadOnly Property Projektauftrag As clsProjektauftrag
        Get
            Return objProjektauftrag
        End Get
    End Property


    ''' <summary>
    ''' Setting the key notifies only "NACHTRKZ"; bindings on IsNachtragsangebot get no separate
    ''' notification.
    ''' </summary>
    Public Property NACHTRKZ() As String
        Get
            Return strNACHTRKZ
        End Get
        Set(ByVal value As String)
            strNACHTRKZ = value
            PropertyChanged("NACHTRKZ")
        End Set
    End Property


    ''' <summary>
    ''' Filled as the reason argument of CheckBearbeitenErlaubt each time BearbeitungGesperrt is
    ''' read, so Sperrgrund only holds a current value after that getter has run.
    ''' </summary>
    Private strSperrgrund As String = ""
    ''' <summary>
    ''' Locked is the negation of CheckBearbeitenErlaubt, checked against final-invoice status when
    ''' the order is in it and against order-confirmation status in every other status. Reading this
    ''' property can raise a Sperrgrund notification, so it is not side-effect free.
    ''' </summary>
    Public Property BearbeitungGesperrt() As Boolean
        Get
            Dim OldVal As String = strSperrgrund

            Dim b As Boolean
            If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                b = Not Projektauftrag.CheckBearbeitenErlaubt(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, "", strSperrgrund, False, False)
            Else
                b = Not Projektauftrag.CheckBearbeitenErlaubt(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, "", strSperrgrund, False, False)
            End If
            ' Because of Option Compare Text, a new reason that differs from the old one only in
            ' letter case raises no notification.
            If OldVal <> strSperrgrund Then PropertyChanged("Sperrgrund")

            Return b
        End Get
        Set(ByVal b As Boolean)
            ' The setter does not store the lock itself; it sets the order's RechnungGedruckt
            ' flag, then raises the order's key-changed event for the current status, so the next
            ' read re-evaluates the lock.
            Projektauftrag.AuftragDaten.RechnungGedruckt = b

            Projektauftrag.RaiseEvent_SonstKeyChanged(Projektauftrag.AuftragStatus, "", "")

            PropertyChanged("BearbeitungGesperrt")
        End Set
    End Property
    Public ReadOnly Property Sperrgrund() As String
        Get
            Return strSperrgrund
        End Get
    End Property


    Public ReadOnly Property IsNachtragsangebot As Boolean
        Get
            ' Trim of Nothing yields "", so a key of Nothing or blanks gives False, while "001"
            ' gives True.
            Return Not Trim(NACHTRKZ) = ""
        End Get
    End Property


    Public ReadOnly Property DELNotierungen() As clsAuftrag_DEL_NotierungenZuStatusCollection
        Get
            ' First throws if no collection has order-confirmation status; the query runs again on
            ' every access, including once per call of the three DEL subs below.
            Return (From s In Projektauftrag.DELNotierungen Where s.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Select s).First
        End Get
    End Property

    Public Property Verkäufer As String
        Get
            ' With the per-status setting on, the seller is loaded from the other-data store using
            ' 70 in final-invoice status and 40 otherwise; a failed load returns "" instead of
            ' throwing.
            If clsProjektauftrag.GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                Dim Wert As String = ""
                If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                    If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, Wert, "", 70, "", False, False) Then
                        Return Wert
                    Else
                        Return ""
                    End If
                Else
                    If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, Wert, "", 40, "", False, False) Then
                        Return Wert
                    Else
                        Return ""
                    End If
                End If
            Else
                Return Projektauftrag.Verkaeufer
            End If
        End Get
        Set(ByVal StrVerkäufer As String)
            If clsProjektauftrag.GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                ' An empty name deletes the stored entry rather than saving "", so a later read
                ' returns "" through the failed-load branch.
                If StrVerkäufer = "" Then
                    If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                        evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, "", 70, True)
                    Else
                        evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, "", 40, True)
                    End If
                Else
                    If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                        evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, StrVerkäufer, "", 70, True)
                    Else
                        evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Verkäufer, StrVerkäufer, "", 40, True)
                    End If
                End If
            Else
                Projektauftrag.Verkaeufer = StrVerkäufer
            End If
            ' Raised in both storage modes, after the write has been made.
            PropertyChanged("Verkäufer")
        End Set
    End Property

    Public Property Sachbearbeiter As String
        'Nicht wie synchrone Eigenschaften in Projektauftrag speichern, um Nachtrag/Angebot-Model unabhängig zu halten
        'auch Projektauftrag.Properties arbeiten ja mit OhneProjektauftrag!
        Get
            If clsProjektauftrag.GlobaleVorgaben.AUFTR_SachbearbProStatus Then
                Dim Wert As String = ""
                If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                    If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Wert, "", 70, "", False, False) Then
                        Return Wert
                    Else
                        Return ""
                    End If
                Else
                    ' Outside final-invoice status, the current status is used when
                    ' GetStatusFürUnterpos maps it to 40; any other status falls back to
                    ' order-confirmation status.
                    If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, Wert, "",
                              IIf(evrovanProjektauftrag.GetStatusFürUnterpos(Projektauftrag.AuftragStatus) = 40, Projektauftrag.AuftragStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung), "", False, False) Then
                        Return Wert
                    Else
                        Return ""
                    End If
                End If
            Else
                Return Projektauftrag.Sachbearbeiter
            End If
        End Get
        Set(ByVal StrSachbearbeiter As String)
            If clsProjektauftrag.GlobaleVorgaben.AUFTR_SachbearbProStatus Then

                ' The setter picks its status the same way, but in final-invoice status the
                ' fallback is final-invoice rather than order-confirmation. Example: in
                ' final-invoice status, if GetStatusFürUnterpos returns 40, the current status is
                ' passed; otherwise the final-invoice status is passed.
                If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then
                    If StrSachbearbeiter = "" Then
                        evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, "",
                            IIf(evrovanProjektauftrag.GetStatusFürUnterpos(Projektauftrag.AuftragStatus) = 40, Projektauftrag.AuftragStatus, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung), True)
                    Else
                        evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, StrSachbearbeiter, "",
                            IIf(evrovanProjektauftrag.GetStatusFürUnterpos(Projektauftrag.AuftragStatus) = 40, Projektauftrag.AuftragStatus, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung), True)
                    End If
                Else
                    If StrSachbearbeiter = "" Then
                        evrovanProjektauftragSonstigeDaten.AuftragDeleteSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, "",
                            IIf(evrovanProjektauftrag.GetStatusFürUnterpos(Projektauftrag.AuftragStatus) = 40, Projektauftrag.AuftragStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung), True)
                    Else
                        evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Projektauftrag.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, StrSachbearbeiter, "",
                            IIf(evrovanProjektauftrag.GetStatusFürUnterpos(Projektauftrag.AuftragStatus) = 40, Projektauftrag.AuftragStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung), True)
                    End If
                End If
                ' A 35-character clerk name goes in full to the other-data store, but only its
                ' first 30 characters reach this field.
                Projektauftrag.AuftragDaten.Sachbearbeiter = Left(StrSachbearbeiter, 30) 'Ist immer noch Such- bzw. Kopf-Sachbearbeiter (DB-Fehler, nicht Feldlänge auf 20 begrenzt wie bereits in VB6)
                ' Notifies the parent as well, so views bound to the order see the changed clerk.
                Projektauftrag.PropertyChanged("Sachbearbeiter") 'für Konsistenz im Projektauftrag (hier für Suchsachbearbeiter in Kopf)
            Else
                Projektauftrag.Sachbearbeiter = StrSachbearbeiter
            End If
            PropertyChanged("Sachbearbeiter")
        End Set
    End Property


    Public Overridable Property AdrNrSachbearbeiter As Integer
        Get
            ' Read from the order's other-data row for the current status with an empty key. A
            ' missing row or a Wert that cannot convert to Integer both yield 0.
            Dim row As tblAuftrag_SonstDaten.Auftrag_SonstDatenRow = Projektauftrag.GetSonstDatenRow(Projektauftrag.AuftragStatus, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter)
            If row Is Nothing Then
                Return 0
            Else
                Try
                    Return CType(row.Wert, Integer)
                Catch ex As Exception
                    Return 0
                End Try
            End If
        End Get
        Set(ByVal value As Integer)
            ' Comparing through the getter skips rewriting an unchanged number, but the
            ' notification below is still raised.
            If AdrNrSachbearbeiter <> value Then
                Projektauftrag.SetSonstDaten(Projektauftrag.AuftragStatus, "", evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AdrNrSachbearbeiter, value.ToString)
            End If
            PropertyChanged("AdrNrSachbearbeiter")
        End Set
    End Property


    ''' <summary>
    ''' Cached result of the clerk address lookup; it stays Nothing until a lookup finds exactly one
    ''' row or the setter assigns one.
    ''' </summary>
    Private objAuswahlSachbearbeiter As DataSets.tblAdressen.AdressenRow
    Public Property AuswahlSachbearbeiter As DataSets.tblAdressen.AdressenRow
        Get
            ' The lookup runs only while nothing is cached and a number or name exists. The
            ' address number is preferred; otherwise the name is used as a prefix pattern (for
            ' example "AB" becomes "AB%"), with 4 passed as the group argument in both queries.
            If objAuswahlSachbearbeiter Is Nothing AndAlso (AdrNrSachbearbeiter > 0 OrElse Sachbearbeiter <> "") Then
                Using da As New DataSets.tblAdressenTableAdapters.AdressenTableAdapter
                    Dim tbl As System.Data.DataTable

                    If AdrNrSachbearbeiter > 0 Then
                        tbl = da.GetDataByGruppe_Nummer(4, AdrNrSachbearbeiter)
                    Else
                        tbl = da.GetDataByGruppe_LikeSuchname(4, Sachbearbeiter & "%")
                    End If
                    ' Zero or several matches leave the cache empty, so the query is repeated on
                    ' the next read.
                    If tbl IsNot Nothing AndAlso tbl.Rows.Count = 1 Then
                        objAuswahlSachbearbeiter = CType(tbl.Rows(0), DataSets.tblAdressen.AdressenRow)
                    End If
                End Using
            End If
            Return objAuswahlSachbearbeiter
        End Get
        Set(ByVal value As DataSets.tblAdressen.AdressenRow)
            ' The cache is set first, then the clerk name and number are written through their own
            ' setters, which persist them and raise notifications.
            objAuswahlSachbearbeiter = value

            If objAuswahlSachbearbeiter IsNot Nothing Then
                Sachbearbeiter = objAuswahlSachbearbeiter.SuchName
                AdrNrSachbearbeiter = objAuswahlSachbearbeiter.Nummer
            Else
                ' Clearing sets the number to 0 but leaves the Sachbearbeiter text as it was, so a
                ' later read can find an address by name again.
                AdrNrSachbearbeiter = 0
            End If
        End Set
    End Property

    ''' <summary>
    ''' Used as the read-only callback of both address objects, so their read-only state follows the
    ''' current lock each time it is checked.
    ''' </summary>
    Private Function AdrReadonly() As Boolean
        Return BearbeitungGesperrt
    End Function

    Public ReadOnly Property Adresse1Unterschiedlich As Boolean
        Get
            ' In every status other than final-invoice this reports no difference.
            If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then 'Ohne aktuelles Angebot/Nachtrag übereinstimmende Werte
                Return Not Projektauftrag.Adresse1.Gleich(Me.Adresse1)
            End If
            Return False
        End Get
    End Property
    Protected objAdr1 As clsAuftragAdresse
    Public ReadOnly Property Adresse1 As clsAuftragAdresse
        Get
            If objAdr1 Is Nothing Then
                ' Created once on first access for address 1, with final-invoice status and an
                ' empty key fixed at creation, and kept for the lifetime of this model.
                objAdr1 = Projektauftrag.CreateAdressObject(1, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, "")
                objAdr1.CheckIsReadOnly = AddressOf AdrReadonly
            End If
            Return objAdr1
        End Get
    End Property

    Public ReadOnly Property Adresse4Unterschiedlich As Boolean
        Get
            If Projektauftrag.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung Then 'Ohne aktuelles Angebot/Nachtrag übereinstimmende Werte
                Return Not Projektauftrag.Adresse4.Gleich(Me.Adresse4)
            End If
            Return False
        End Get
    End Property
    Protected objAdr4 As clsAuftragAdresse
    Public ReadOnly Property Adresse4 As clsAuftragAdresse
        Get
            If objAdr4 Is Nothing Then
                ' Same lazy creation as Adresse1, for address 4.
                objAdr4 = Projektauftrag.CreateAdressObject(4, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung, "")
                objAdr4.CheckIsReadOnly = AddressOf AdrReadonly
            End If
            Return objAdr4
        End Get
    End Property

    Public Sub SaveDELNotierungenInAuftrag()
        ' Each call of these three subs acts on every notation of the order-confirmation
        ' collection returned by DELNotierungen.
        For Each n As clsAuftrag_DEL_Notierung In DELNotierungen
            n.SaveChanges()
        Next
    End Sub

    Public Sub RemoveDELNotierungenAusAuftrag()
        For Each n As clsAuftrag_DEL_Notierung In DELNotierungen
            n.RemoveFromAuftrag()
        Next
    End Sub

    Public Sub ReloadDELNotierungenVonVorgaben()
        For Each n As clsAuftrag_DEL_Notierung In DELNotierungen
            n.ReadFromVorgaben()
        Next
    End Sub

#Region "Event Changes"
    ''' <summary>
    ''' Private so that the only way to raise it is the public PropertyChanged sub below, which
    ''' other code may also call with any property name.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
#End Region

    ''' <summary>
    ''' The usual constructor: the parent order and key are stored directly, without raising any
    ''' notification.
    ''' </summary>
    Public Sub New(ByVal ParentPJ As clsProjektauftrag, ByVal ANACHTRKZ As String)
        objProjektauftrag = ParentPJ
        strNACHTRKZ = ANACHTRKZ
    End Sub
    ''' <summary>
    ''' Only the key is set and the parent order stays Nothing, so members that read Projektauftrag
    ''' need the two-argument constructor.
    ''' </summary>
    Public Sub New() 'Für Default-Instanzierung im XAML 
        strNACHTRKZ = "001"
    End Sub
End Class
