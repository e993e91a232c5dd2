<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.KleinteilKopf")>  _
Public Class KleinteilKopf
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As System.ComponentModel.PropertyChangingEventArgs = New System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Private _Nummer As Integer
    
    Private _Bezeichnung As String
    
    Private _RechnungNummer As String
    
    Private _LieferscheinNummer As String
    
    Private _AngebotsNummer As String
    
    Private _Gruppe As System.Byte
    
    Private _KundenNummer As Integer
    
    Private _Anrede As String
    
    Private _Name1 As String
    
    Private _Name2 As String
    
    Private _Name3 As String
    
    Private _Strasse As String
    
    Private _Ort As String
    
    Private _VorNummer As String
    
    Private _VorText As String
    
    Private _SchlussNummer As String
    
    Private _SchlussText As String
    
    Private _ZahlNummer As String
    
    Private _ZahlBedingung As String
    
    Private _ErfassungsDatum As System.Nullable(Of Date)
    
    Private _RechungsDatum As System.Nullable(Of Date)
    
    Private _BuchnungsDatum As System.Nullable(Of Date)
    
    Private _SachbearbeiterNummer As String
    
    Private _LS_Gedruckt As Boolean
    
    Private _AG_Gedruckt As Boolean
    
    Private _RG_Gedruckt As Boolean
    
    Private _Gebucht As Boolean
    
    Private _Konto As String
    
    Private _GegenKonto As String
    
    Private _Rabatt As System.Nullable(Of Double)
    
    Private _Skonto As System.Nullable(Of Double)
    
    Private _Beschreibung As String
    
    Private _KalkulationsArt As String
    
    Private _KalkulationNettoPreis As String
    
    Private _KalkulationsMulti As System.Nullable(Of Double)
    
    Private _Art As System.Nullable(Of Integer)
    
    Private _SkontoZiel As System.Nullable(Of Short)
    
    Private _ZahlungZiel As System.Nullable(Of Short)
    
    Private _VorgangsNummer As String
    
    Private _Abgeschlossen As Boolean
    
    Private _Kopieren As Boolean
    
    Private _Bezahlt As Boolean
    
    Private _Preisgruppe As String
    
    Private _SammelLieferscheine As String
    
    Private _Land As String
    
    Private _NettoRechnung As Boolean
    
    Private _AuftragsBestaetigungsNummer As String
    
    Private _AboNummer As System.Nullable(Of Integer)
    
    Private _AboRechnungsNummer As String
    
    Private _AboLieferscheinNummer As String
    
    Private _GesamtRabatt As Boolean
    
    Private _RechnungsBetrag As System.Nullable(Of Double)
    
    Private _AKontoRechnungsNummer As String
    
    Private _SuchName As String
    
    Private _EuroRechnung As Boolean
    
    Private _Sicherheitseinbehalt As System.Nullable(Of Double)
    
    Private _Kennzeichen As String
    
    Private _KM_Stand As System.Nullable(Of Integer)
    
    Private _Betriebsstunden As String
    
    Private _Kälte_Type As String
    
    Private _Kälte_SerienNummer As String
    
    Private _ServiceOrt As String
    
    Private _Mängel As String
    
    Private _HausWährung As System.Nullable(Of Short)
    
    Private _DruckWährung As System.Nullable(Of Short)
    
    Private _RechnungMwst_7 As System.Nullable(Of Double)
    
    Private _RechnungMwst_16 As System.Nullable(Of Double)
    
    Private _Wie_Bezahlt As String
    
    Private _InAktiv As Boolean
    
    Private _Seriennummer As System.Nullable(Of Double)
    
    Private _SeriennummerText As String
    
    Private _Auftrag As System.Nullable(Of Integer)
    
    Private _BankEinzug As Boolean
    
    Private _Bankname As String
    
    Private _BLZ As String
    
    Private _BankKonto As String
    
    Private _KontoInhaber As String
    
    Private _RechnungBetragMwst_0 As System.Nullable(Of Double)
    
    Private _RechnungBetragMwst_7 As System.Nullable(Of Double)
    
    Private _RechnungBetragMwst_16 As System.Nullable(Of Double)
    
    Private _RGGutschriftsNummer As String
    
    Private _LieferscheinBetrag As System.Nullable(Of Double)
    
    Private _LieferscheinBetrag_0 As System.Nullable(Of Double)
    
    Private _LieferscheinBetrag_7 As System.Nullable(Of Double)
    
    Private _LieferscheinBetrag_16 As System.Nullable(Of Double)
    
    Private _ZurAnsicht As Boolean
    
    Private _ZurAnsicht_Bis As System.Nullable(Of Date)
    
    Private _Sachbearbeiter As System.Nullable(Of Integer)
    
    Private _Kostenstelle As String
    
    Private _InEuro As Boolean
    
    Private _Chef_Bemerkung As String
    
    Private _FirmenBestellungsNummer As String
    
    Private _L_Gruppe As System.Nullable(Of Short)
    
    Private _L_KundenNummer As System.Nullable(Of Integer)
    
    Private _L_Anrede As String
    
    Private _L_Name1 As String
    
    Private _L_Name2 As String
    
    Private _L_Name3 As String
    
    Private _L_Land As String
    
    Private _L_Ort As String
    
    Private _L_PLZ As String
    
    Private _L_Strasse As String
    
    Private _Anrede_Titel As String
    
    Private _RabattBetrag As System.Nullable(Of Double)
    
    Private _Abo_Benachrichtigung As String
    
    Private _LetzterAbgleich As System.Nullable(Of Date)
    
    Private _LetzteBearbeitung As System.Nullable(Of Date)
    
    Private _InternetBestellungsNummer As String
    
    Private _L_Anrede_Titel As String
    
    Private _L_Suchname As String
    
    Private _PLZ As String
    
    Private _RemissionsNummer As String
    
    Private _Kundendatenblatt_Gedruckt As Boolean
    
    Private _Lieferdatum As System.Nullable(Of Date)
    
    Private _Bestelldatum As System.Nullable(Of Date)
    
    Private _MWSTVoll As System.Nullable(Of Double)
    
    Private _MWSTHalb As System.Nullable(Of Double)
    
    Private _KundenKontoGebucht As Boolean
    
    Private _Organschaft As Boolean
    
    Private _RM_Gedruckt As Boolean
    
    Private _GS_Gedruckt As Boolean
    
    Private _Gedruckt_Am As System.Nullable(Of Date)
    
    Private _EPDruck4Kommastellen As Boolean
    
    Private _LieferscheinRückgabeNummer As String
    
    Private _Anschrift As String
    
    Private _L_Anschrift As String
    
    Private _Zeitmarke As Global.System.Data.Linq.Binary
    
    Private _LS_OhneBeschreibung As Boolean
    
    Private _IBAN As String
    
    Private _BIC As String
    
    Private _NichtEUKunde As Boolean
    
    Private _Mandatsreferenz As String
    
    Private _AT_KD_SteuerregistrierNr As String
    
    Private _AT_Auftragsreferenz As String
    
    Private _AuftragsbestaetigungBetrag As System.Nullable(Of Double)
    
    Private _AuftragsbestaetigungBetrag_0 As System.Nullable(Of Double)
    
    Private _AuftragsbestaetigungBetrag_7 As System.Nullable(Of Double)
    
    Private _AuftragsbestaetigungBetrag_16 As System.Nullable(Of Double)
    
    Private _Adressen As Global.System.Data.Linq.EntitySet(Of Adressen)
    
    Private _KleinteilElemente As Global.System.Data.Linq.EntitySet(Of KleinteilElemente)
    
    Public Sub New()
        MyBase.New
        Me._Adressen = New Global.System.Data.Linq.EntitySet(Of Adressen)(AddressOf Me.attach_Adressen, AddressOf Me.detach_Adressen)
        Me._KleinteilElemente = New Global.System.Data.Linq.EntitySet(Of KleinteilElemente)(AddressOf Me.attach_KleinteilElemente, AddressOf Me.detach_KleinteilElemente)
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nummer", DbType:="Int NOT NULL", IsPrimaryKey:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Nummer() As Integer
        Get
            Return Me._Nummer
        End Get
        Set
            If ((Me._Nummer = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Nummer = value
                Me.SendPropertyChanged("Nummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bezeichnung", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Bezeichnung() As String
        Get
            Return Me._Bezeichnung
        End Get
        Set
            If (String.Equals(Me._Bezeichnung, value) = false) Then
                Me.SendPropertyChanging
                Me._Bezeichnung = value
                Me.SendPropertyChanged("Bezeichnung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechnungNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechnungNummer() As String
        Get
            Return Me._RechnungNummer
        End Get
        Set
            If (String.Equals(Me._RechnungNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._RechnungNummer = value
                Me.SendPropertyChanged("RechnungNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LieferscheinNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LieferscheinNummer() As String
        Get
            Return Me._LieferscheinNummer
        End Get
        Set
            If (String.Equals(Me._LieferscheinNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._LieferscheinNummer = value
                Me.SendPropertyChanged("LieferscheinNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AngebotsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AngebotsNummer() As String
        Get
            Return Me._AngebotsNummer
        End Get
        Set
            If (String.Equals(Me._AngebotsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._AngebotsNummer = value
                Me.SendPropertyChanged("AngebotsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gruppe", DbType:="TinyInt", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Gruppe() As System.Byte
        Get
            Return Me._Gruppe
        End Get
        Set
            If ((Me._Gruppe = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Gruppe = value
                Me.SendPropertyChanged("Gruppe")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KundenNummer", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property KundenNummer() As Integer
        Get
            Return Me._KundenNummer
        End Get
        Set
            If ((Me._KundenNummer = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._KundenNummer = value
                Me.SendPropertyChanged("KundenNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anrede", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Anrede() As String
        Get
            Return Me._Anrede
        End Get
        Set
            If (String.Equals(Me._Anrede, value) = false) Then
                Me.SendPropertyChanging
                Me._Anrede = value
                Me.SendPropertyChanged("Anrede")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name1", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Name1() As String
        Get
            Return Me._Name1
        End Get
        Set
            If (String.Equals(Me._Name1, value) = false) Then
                Me.SendPropertyChanging
                Me._Name1 = value
                Me.SendPropertyChanged("Name1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name2", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Name2() As String
        Get
            Return Me._Name2
        End Get
        Set
            If (String.Equals(Me._Name2, value) = false) Then
                Me.SendPropertyChanging
                Me._Name2 = value
                Me.SendPropertyChanged("Name2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name3", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Name3() As String
        Get
            Return Me._Name3
        End Get
        Set
            If (String.Equals(Me._Name3, value) = false) Then
                Me.SendPropertyChanging
                Me._Name3 = value
                Me.SendPropertyChanged("Name3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Strasse", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Strasse() As String
        Get
            Return Me._Strasse
        End Get
        Set
            If (String.Equals(Me._Strasse, value) = false) Then
                Me.SendPropertyChanging
                Me._Strasse = value
                Me.SendPropertyChanged("Strasse")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ort", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Ort() As String
        Get
            Return Me._Ort
        End Get
        Set
            If (String.Equals(Me._Ort, value) = false) Then
                Me.SendPropertyChanging
                Me._Ort = value
                Me.SendPropertyChanged("Ort")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VorNummer", DbType:="NVarChar(5)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property VorNummer() As String
        Get
            Return Me._VorNummer
        End Get
        Set
            If (String.Equals(Me._VorNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._VorNummer = value
                Me.SendPropertyChanged("VorNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VorText", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property VorText() As String
        Get
            Return Me._VorText
        End Get
        Set
            If (String.Equals(Me._VorText, value) = false) Then
                Me.SendPropertyChanging
                Me._VorText = value
                Me.SendPropertyChanged("VorText")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchlussNummer", DbType:="NVarChar(5)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SchlussNummer() As String
        Get
            Return Me._SchlussNummer
        End Get
        Set
            If (String.Equals(Me._SchlussNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._SchlussNummer = value
                Me.SendPropertyChanged("SchlussNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchlussText", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SchlussText() As String
        Get
            Return Me._SchlussText
        End Get
        Set
            If (String.Equals(Me._SchlussText, value) = false) Then
                Me.SendPropertyChanging
                Me._SchlussText = value
                Me.SendPropertyChanged("SchlussText")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ZahlNummer", DbType:="NVarChar(5)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ZahlNummer() As String
        Get
            Return Me._ZahlNummer
        End Get
        Set
            If (String.Equals(Me._ZahlNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._ZahlNummer = value
                Me.SendPropertyChanged("ZahlNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ZahlBedingung", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ZahlBedingung() As String
        Get
            Return Me._ZahlBedingung
        End Get
        Set
            If (String.Equals(Me._ZahlBedingung, value) = false) Then
                Me.SendPropertyChanging
                Me._ZahlBedingung = value
                Me.SendPropertyChanged("ZahlBedingung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ErfassungsDatum", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ErfassungsDatum() As System.Nullable(Of Date)
        Get
            Return Me._ErfassungsDatum
        End Get
        Set
            If (Me._ErfassungsDatum.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ErfassungsDatum = value
                Me.SendPropertyChanged("ErfassungsDatum")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechungsDatum", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechungsDatum() As System.Nullable(Of Date)
        Get
            Return Me._RechungsDatum
        End Get
        Set
            If (Me._RechungsDatum.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RechungsDatum = value
                Me.SendPropertyChanged("RechungsDatum")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BuchnungsDatum", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property BuchnungsDatum() As System.Nullable(Of Date)
        Get
            Return Me._BuchnungsDatum
        End Get
        Set
            If (Me._BuchnungsDatum.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._BuchnungsDatum = value
                Me.SendPropertyChanged("BuchnungsDatum")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SachbearbeiterNummer", DbType:="NVarChar(6)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SachbearbeiterNummer() As String
        Get
            Return Me._SachbearbeiterNummer
        End Get
        Set
            If (String.Equals(Me._SachbearbeiterNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._SachbearbeiterNummer = value
                Me.SendPropertyChanged("SachbearbeiterNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LS_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LS_Gedruckt() As Boolean
        Get
            Return Me._LS_Gedruckt
        End Get
        Set
            If ((Me._LS_Gedruckt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LS_Gedruckt = value
                Me.SendPropertyChanged("LS_Gedruckt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AG_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AG_Gedruckt() As Boolean
        Get
            Return Me._AG_Gedruckt
        End Get
        Set
            If ((Me._AG_Gedruckt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._AG_Gedruckt = value
                Me.SendPropertyChanged("AG_Gedruckt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RG_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RG_Gedruckt() As Boolean
        Get
            Return Me._RG_Gedruckt
        End Get
        Set
            If ((Me._RG_Gedruckt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RG_Gedruckt = value
                Me.SendPropertyChanged("RG_Gedruckt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gebucht", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Gebucht() As Boolean
        Get
            Return Me._Gebucht
        End Get
        Set
            If ((Me._Gebucht = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Gebucht = value
                Me.SendPropertyChanged("Gebucht")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Konto", DbType:="NVarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Konto() As String
        Get
            Return Me._Konto
        End Get
        Set
            If (String.Equals(Me._Konto, value) = false) Then
                Me.SendPropertyChanging
                Me._Konto = value
                Me.SendPropertyChanged("Konto")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GegenKonto", DbType:="NVarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property GegenKonto() As String
        Get
            Return Me._GegenKonto
        End Get
        Set
            If (String.Equals(Me._GegenKonto, value) = false) Then
                Me.SendPropertyChanging
                Me._GegenKonto = value
                Me.SendPropertyChanged("GegenKonto")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rabatt", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Rabatt() As System.Nullable(Of Double)
        Get
            Return Me._Rabatt
        End Get
        Set
            If (Me._Rabatt.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Rabatt = value
                Me.SendPropertyChanged("Rabatt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Skonto", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Skonto() As System.Nullable(Of Double)
        Get
            Return Me._Skonto
        End Get
        Set
            If (Me._Skonto.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Skonto = value
                Me.SendPropertyChanged("Skonto")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Beschreibung", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Beschreibung() As String
        Get
            Return Me._Beschreibung
        End Get
        Set
            If (String.Equals(Me._Beschreibung, value) = false) Then
                Me.SendPropertyChanging
                Me._Beschreibung = value
                Me.SendPropertyChanged("Beschreibung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KalkulationsArt", DbType:="NVarChar(1)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property KalkulationsArt() As String
        Get
            Return Me._KalkulationsArt
        End Get
        Set
            If (String.Equals(Me._KalkulationsArt, value) = false) Then
                Me.SendPropertyChanging
                Me._KalkulationsArt = value
                Me.SendPropertyChanged("KalkulationsArt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KalkulationNettoPreis", DbType:="NVarChar(1)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property KalkulationNettoPreis() As String
        Get
            Return Me._KalkulationNettoPreis
        End Get
        Set
            If (String.Equals(Me._KalkulationNettoPreis, value) = false) Then
                Me.SendPropertyChanging
                Me._KalkulationNettoPreis = value
                Me.SendPropertyChanged("KalkulationNettoPreis")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KalkulationsMulti", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property KalkulationsMulti() As System.Nullable(Of Double)
        Get
            Return Me._KalkulationsMulti
        End Get
        Set
            If (Me._KalkulationsMulti.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._KalkulationsMulti = value
                Me.SendPropertyChanged("KalkulationsMulti")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Art", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Art() As System.Nullable(Of Integer)
        Get
            Return Me._Art
        End Get
        Set
            If (Me._Art.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Art = value
                Me.SendPropertyChanged("Art")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SkontoZiel", DbType:="SmallInt", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SkontoZiel() As System.Nullable(Of Short)
        Get
            Return Me._SkontoZiel
        End Get
        Set
            If (Me._SkontoZiel.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SkontoZiel = value
                Me.SendPropertyChanged("SkontoZiel")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ZahlungZiel", DbType:="SmallInt", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ZahlungZiel() As System.Nullable(Of Short)
        Get
            Return Me._ZahlungZiel
        End Get
        Set
            If (Me._ZahlungZiel.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ZahlungZiel = value
                Me.SendPropertyChanged("ZahlungZiel")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VorgangsNummer", DbType:="NVarChar(8)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property VorgangsNummer() As String
        Get
            Return Me._VorgangsNummer
        End Get
        Set
            If (String.Equals(Me._VorgangsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._VorgangsNummer = value
                Me.SendPropertyChanged("VorgangsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Abgeschlossen", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Abgeschlossen() As Boolean
        Get
            Return Me._Abgeschlossen
        End Get
        Set
            If ((Me._Abgeschlossen = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Abgeschlossen = value
                Me.SendPropertyChanged("Abgeschlossen")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kopieren", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Kopieren() As Boolean
        Get
            Return Me._Kopieren
        End Get
        Set
            If ((Me._Kopieren = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Kopieren = value
                Me.SendPropertyChanged("Kopieren")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bezahlt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Bezahlt() As Boolean
        Get
            Return Me._Bezahlt
        End Get
        Set
            If ((Me._Bezahlt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Bezahlt = value
                Me.SendPropertyChanged("Bezahlt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Preisgruppe", DbType:="NVarChar(6)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Preisgruppe() As String
        Get
            Return Me._Preisgruppe
        End Get
        Set
            If (String.Equals(Me._Preisgruppe, value) = false) Then
                Me.SendPropertyChanging
                Me._Preisgruppe = value
                Me.SendPropertyChanged("Preisgruppe")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SammelLieferscheine", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SammelLieferscheine() As String
        Get
            Return Me._SammelLieferscheine
        End Get
        Set
            If (String.Equals(Me._SammelLieferscheine, value) = false) Then
                Me.SendPropertyChanging
                Me._SammelLieferscheine = value
                Me.SendPropertyChanged("SammelLieferscheine")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Land", DbType:="NVarChar(3)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Land() As String
        Get
            Return Me._Land
        End Get
        Set
            If (String.Equals(Me._Land, value) = false) Then
                Me.SendPropertyChanging
                Me._Land = value
                Me.SendPropertyChanged("Land")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NettoRechnung", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property NettoRechnung() As Boolean
        Get
            Return Me._NettoRechnung
        End Get
        Set
            If ((Me._NettoRechnung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._NettoRechnung = value
                Me.SendPropertyChanged("NettoRechnung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AuftragsBestaetigungsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AuftragsBestaetigungsNummer() As String
        Get
            Return Me._AuftragsBestaetigungsNummer
        End Get
        Set
            If (String.Equals(Me._AuftragsBestaetigungsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._AuftragsBestaetigungsNummer = value
                Me.SendPropertyChanged("AuftragsBestaetigungsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AboNummer", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AboNummer() As System.Nullable(Of Integer)
        Get
            Return Me._AboNummer
        End Get
        Set
            If (Me._AboNummer.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AboNummer = value
                Me.SendPropertyChanged("AboNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AboRechnungsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AboRechnungsNummer() As String
        Get
            Return Me._AboRechnungsNummer
        End Get
        Set
            If (String.Equals(Me._AboRechnungsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._AboRechnungsNummer = value
                Me.SendPropertyChanged("AboRechnungsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AboLieferscheinNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AboLieferscheinNummer() As String
        Get
            Return Me._AboLieferscheinNummer
        End Get
        Set
            If (String.Equals(Me._AboLieferscheinNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._AboLieferscheinNummer = value
                Me.SendPropertyChanged("AboLieferscheinNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GesamtRabatt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property GesamtRabatt() As Boolean
        Get
            Return Me._GesamtRabatt
        End Get
        Set
            If ((Me._GesamtRabatt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._GesamtRabatt = value
                Me.SendPropertyChanged("GesamtRabatt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechnungsBetrag", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechnungsBetrag() As System.Nullable(Of Double)
        Get
            Return Me._RechnungsBetrag
        End Get
        Set
            If (Me._RechnungsBetrag.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RechnungsBetrag = value
                Me.SendPropertyChanged("RechnungsBetrag")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AKontoRechnungsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AKontoRechnungsNummer() As String
        Get
            Return Me._AKontoRechnungsNummer
        End Get
        Set
            If (String.Equals(Me._AKontoRechnungsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._AKontoRechnungsNummer = value
                Me.SendPropertyChanged("AKontoRechnungsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SuchName", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SuchName() As String
        Get
            Return Me._SuchName
        End Get
        Set
            If (String.Equals(Me._SuchName, value) = false) Then
                Me.SendPropertyChanging
                Me._SuchName = value
                Me.SendPropertyChanged("SuchName")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EuroRechnung", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property EuroRechnung() As Boolean
        Get
            Return Me._EuroRechnung
        End Get
        Set
            If ((Me._EuroRechnung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._EuroRechnung = value
                Me.SendPropertyChanged("EuroRechnung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sicherheitseinbehalt", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Sicherheitseinbehalt() As System.Nullable(Of Double)
        Get
            Return Me._Sicherheitseinbehalt
        End Get
        Set
            If (Me._Sicherheitseinbehalt.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Sicherheitseinbehalt = value
                Me.SendPropertyChanged("Sicherheitseinbehalt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kennzeichen", DbType:="NVarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Kennzeichen() As String
        Get
            Return Me._Kennzeichen
        End Get
        Set
            If (String.Equals(Me._Kennzeichen, value) = false) Then
                Me.SendPropertyChanging
                Me._Kennzeichen = value
                Me.SendPropertyChanged("Kennzeichen")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KM_Stand", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property KM_Stand() As System.Nullable(Of Integer)
        Get
            Return Me._KM_Stand
        End Get
        Set
            If (Me._KM_Stand.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._KM_Stand = value
                Me.SendPropertyChanged("KM_Stand")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Betriebsstunden", DbType:="NVarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Betriebsstunden() As String
        Get
            Return Me._Betriebsstunden
        End Get
        Set
            If (String.Equals(Me._Betriebsstunden, value) = false) Then
                Me.SendPropertyChanging
                Me._Betriebsstunden = value
                Me.SendPropertyChanged("Betriebsstunden")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kälte_Type", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Kälte_Type() As String
        Get
            Return Me._Kälte_Type
        End Get
        Set
            If (String.Equals(Me._Kälte_Type, value) = false) Then
                Me.SendPropertyChanging
                Me._Kälte_Type = value
                Me.SendPropertyChanged("Kälte_Type")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kälte_SerienNummer", DbType:="NVarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Kälte_SerienNummer() As String
        Get
            Return Me._Kälte_SerienNummer
        End Get
        Set
            If (String.Equals(Me._Kälte_SerienNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._Kälte_SerienNummer = value
                Me.SendPropertyChanged("Kälte_SerienNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ServiceOrt", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ServiceOrt() As String
        Get
            Return Me._ServiceOrt
        End Get
        Set
            If (String.Equals(Me._ServiceOrt, value) = false) Then
                Me.SendPropertyChanging
                Me._ServiceOrt = value
                Me.SendPropertyChanged("ServiceOrt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mängel", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Mängel() As String
        Get
            Return Me._Mängel
        End Get
        Set
            If (String.Equals(Me._Mängel, value) = false) Then
                Me.SendPropertyChanging
                Me._Mängel = value
                Me.SendPropertyChanged("Mängel")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HausWährung", DbType:="SmallInt", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property HausWährung() As System.Nullable(Of Short)
        Get
            Return Me._HausWährung
        End Get
        Set
            If (Me._HausWährung.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._HausWährung = value
                Me.SendPropertyChanged("HausWährung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DruckWährung", DbType:="SmallInt", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property DruckWährung() As System.Nullable(Of Short)
        Get
            Return Me._DruckWährung
        End Get
        Set
            If (Me._DruckWährung.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DruckWährung = value
                Me.SendPropertyChanged("DruckWährung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechnungMwst_7", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechnungMwst_7() As System.Nullable(Of Double)
        Get
            Return Me._RechnungMwst_7
        End Get
        Set
            If (Me._RechnungMwst_7.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RechnungMwst_7 = value
                Me.SendPropertyChanged("RechnungMwst_7")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechnungMwst_16", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechnungMwst_16() As System.Nullable(Of Double)
        Get
            Return Me._RechnungMwst_16
        End Get
        Set
            If (Me._RechnungMwst_16.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RechnungMwst_16 = value
                Me.SendPropertyChanged("RechnungMwst_16")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Wie_Bezahlt", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Wie_Bezahlt() As String
        Get
            Return Me._Wie_Bezahlt
        End Get
        Set
            If (String.Equals(Me._Wie_Bezahlt, value) = false) Then
                Me.SendPropertyChanging
                Me._Wie_Bezahlt = value
                Me.SendPropertyChanged("Wie_Bezahlt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InAktiv", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property InAktiv() As Boolean
        Get
            Return Me._InAktiv
        End Get
        Set
            If ((Me._InAktiv = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._InAktiv = value
                Me.SendPropertyChanged("InAktiv")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Seriennummer", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Seriennummer() As System.Nullable(Of Double)
        Get
            Return Me._Seriennummer
        End Get
        Set
            If (Me._Seriennummer.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Seriennummer = value
                Me.SendPropertyChanged("Seriennummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SeriennummerText", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property SeriennummerText() As String
        Get
            Return Me._SeriennummerText
        End Get
        Set
            If (String.Equals(Me._SeriennummerText, value) = false) Then
                Me.SendPropertyChanging
                Me._SeriennummerText = value
                Me.SendPropertyChanged("SeriennummerText")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Auftrag", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Auftrag() As System.Nullable(Of Integer)
        Get
            Return Me._Auftrag
        End Get
        Set
            If (Me._Auftrag.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Auftrag = value
                Me.SendPropertyChanged("Auftrag")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankEinzug", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property BankEinzug() As Boolean
        Get
            Return Me._BankEinzug
        End Get
        Set
            If ((Me._BankEinzug = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._BankEinzug = value
                Me.SendPropertyChanged("BankEinzug")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bankname", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Bankname() As String
        Get
            Return Me._Bankname
        End Get
        Set
            If (String.Equals(Me._Bankname, value) = false) Then
                Me.SendPropertyChanging
                Me._Bankname = value
                Me.SendPropertyChanged("Bankname")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BLZ", DbType:="NVarChar(10)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property BLZ() As String
        Get
            Return Me._BLZ
        End Get
        Set
            If (String.Equals(Me._BLZ, value) = false) Then
                Me.SendPropertyChanging
                Me._BLZ = value
                Me.SendPropertyChanged("BLZ")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankKonto", DbType:="NVarChar(10)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property BankKonto() As String
        Get
            Return Me._BankKonto
        End Get
        Set
            If (String.Equals(Me._BankKonto, value) = false) Then
                Me.SendPropertyChanging
                Me._BankKonto = value
                Me.SendPropertyChanged("BankKonto")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KontoInhaber", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property KontoInhaber() As String
        Get
            Return Me._KontoInhaber
        End Get
        Set
            If (String.Equals(Me._KontoInhaber, value) = false) Then
                Me.SendPropertyChanging
                Me._KontoInhaber = value
                Me.SendPropertyChanged("KontoInhaber")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechnungBetragMwst_0", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechnungBetragMwst_0() As System.Nullable(Of Double)
        Get
            Return Me._RechnungBetragMwst_0
        End Get
        Set
            If (Me._RechnungBetragMwst_0.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RechnungBetragMwst_0 = value
                Me.SendPropertyChanged("RechnungBetragMwst_0")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechnungBetragMwst_7", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechnungBetragMwst_7() As System.Nullable(Of Double)
        Get
            Return Me._RechnungBetragMwst_7
        End Get
        Set
            If (Me._RechnungBetragMwst_7.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RechnungBetragMwst_7 = value
                Me.SendPropertyChanged("RechnungBetragMwst_7")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RechnungBetragMwst_16", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RechnungBetragMwst_16() As System.Nullable(Of Double)
        Get
            Return Me._RechnungBetragMwst_16
        End Get
        Set
            If (Me._RechnungBetragMwst_16.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RechnungBetragMwst_16 = value
                Me.SendPropertyChanged("RechnungBetragMwst_16")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RGGutschriftsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RGGutschriftsNummer() As String
        Get
            Return Me._RGGutschriftsNummer
        End Get
        Set
            If (String.Equals(Me._RGGutschriftsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._RGGutschriftsNummer = value
                Me.SendPropertyChanged("RGGutschriftsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LieferscheinBetrag", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LieferscheinBetrag() As System.Nullable(Of Double)
        Get
            Return Me._LieferscheinBetrag
        End Get
        Set
            If (Me._LieferscheinBetrag.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LieferscheinBetrag = value
                Me.SendPropertyChanged("LieferscheinBetrag")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LieferscheinBetrag_0", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LieferscheinBetrag_0() As System.Nullable(Of Double)
        Get
            Return Me._LieferscheinBetrag_0
        End Get
        Set
            If (Me._LieferscheinBetrag_0.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LieferscheinBetrag_0 = value
                Me.SendPropertyChanged("LieferscheinBetrag_0")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LieferscheinBetrag_7", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LieferscheinBetrag_7() As System.Nullable(Of Double)
        Get
            Return Me._LieferscheinBetrag_7
        End Get
        Set
            If (Me._LieferscheinBetrag_7.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LieferscheinBetrag_7 = value
                Me.SendPropertyChanged("LieferscheinBetrag_7")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LieferscheinBetrag_16", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LieferscheinBetrag_16() As System.Nullable(Of Double)
        Get
            Return Me._LieferscheinBetrag_16
        End Get
        Set
            If (Me._LieferscheinBetrag_16.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LieferscheinBetrag_16 = value
                Me.SendPropertyChanged("LieferscheinBetrag_16")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ZurAnsicht", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ZurAnsicht() As Boolean
        Get
            Return Me._ZurAnsicht
        End Get
        Set
            If ((Me._ZurAnsicht = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ZurAnsicht = value
                Me.SendPropertyChanged("ZurAnsicht")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ZurAnsicht_Bis", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property ZurAnsicht_Bis() As System.Nullable(Of Date)
        Get
            Return Me._ZurAnsicht_Bis
        End Get
        Set
            If (Me._ZurAnsicht_Bis.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ZurAnsicht_Bis = value
                Me.SendPropertyChanged("ZurAnsicht_Bis")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sachbearbeiter", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Sachbearbeiter() As System.Nullable(Of Integer)
        Get
            Return Me._Sachbearbeiter
        End Get
        Set
            If (Me._Sachbearbeiter.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Sachbearbeiter = value
                Me.SendPropertyChanged("Sachbearbeiter")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kostenstelle", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Kostenstelle() As String
        Get
            Return Me._Kostenstelle
        End Get
        Set
            If (String.Equals(Me._Kostenstelle, value) = false) Then
                Me.SendPropertyChanging
                Me._Kostenstelle = value
                Me.SendPropertyChanged("Kostenstelle")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InEuro", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property InEuro() As Boolean
        Get
            Return Me._InEuro
        End Get
        Set
            If ((Me._InEuro = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._InEuro = value
                Me.SendPropertyChanged("InEuro")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Chef_Bemerkung", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Chef_Bemerkung() As String
        Get
            Return Me._Chef_Bemerkung
        End Get
        Set
            If (String.Equals(Me._Chef_Bemerkung, value) = false) Then
                Me.SendPropertyChanging
                Me._Chef_Bemerkung = value
                Me.SendPropertyChanged("Chef_Bemerkung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FirmenBestellungsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property FirmenBestellungsNummer() As String
        Get
            Return Me._FirmenBestellungsNummer
        End Get
        Set
            If (String.Equals(Me._FirmenBestellungsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._FirmenBestellungsNummer = value
                Me.SendPropertyChanged("FirmenBestellungsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Gruppe", DbType:="SmallInt", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Gruppe() As System.Nullable(Of Short)
        Get
            Return Me._L_Gruppe
        End Get
        Set
            If (Me._L_Gruppe.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._L_Gruppe = value
                Me.SendPropertyChanged("L_Gruppe")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_KundenNummer", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_KundenNummer() As System.Nullable(Of Integer)
        Get
            Return Me._L_KundenNummer
        End Get
        Set
            If (Me._L_KundenNummer.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._L_KundenNummer = value
                Me.SendPropertyChanged("L_KundenNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Anrede", DbType:="NVarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Anrede() As String
        Get
            Return Me._L_Anrede
        End Get
        Set
            If (String.Equals(Me._L_Anrede, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Anrede = value
                Me.SendPropertyChanged("L_Anrede")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Name1", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Name1() As String
        Get
            Return Me._L_Name1
        End Get
        Set
            If (String.Equals(Me._L_Name1, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Name1 = value
                Me.SendPropertyChanged("L_Name1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Name2", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Name2() As String
        Get
            Return Me._L_Name2
        End Get
        Set
            If (String.Equals(Me._L_Name2, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Name2 = value
                Me.SendPropertyChanged("L_Name2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Name3", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Name3() As String
        Get
            Return Me._L_Name3
        End Get
        Set
            If (String.Equals(Me._L_Name3, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Name3 = value
                Me.SendPropertyChanged("L_Name3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Land", DbType:="NVarChar(3)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Land() As String
        Get
            Return Me._L_Land
        End Get
        Set
            If (String.Equals(Me._L_Land, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Land = value
                Me.SendPropertyChanged("L_Land")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Ort", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Ort() As String
        Get
            Return Me._L_Ort
        End Get
        Set
            If (String.Equals(Me._L_Ort, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Ort = value
                Me.SendPropertyChanged("L_Ort")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_PLZ", DbType:="VarChar(8)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_PLZ() As String
        Get
            Return Me._L_PLZ
        End Get
        Set
            If (String.Equals(Me._L_PLZ, value) = false) Then
                Me.SendPropertyChanging
                Me._L_PLZ = value
                Me.SendPropertyChanged("L_PLZ")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Strasse", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Strasse() As String
        Get
            Return Me._L_Strasse
        End Get
        Set
            If (String.Equals(Me._L_Strasse, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Strasse = value
                Me.SendPropertyChanged("L_Strasse")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anrede_Titel", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Anrede_Titel() As String
        Get
            Return Me._Anrede_Titel
        End Get
        Set
            If (String.Equals(Me._Anrede_Titel, value) = false) Then
                Me.SendPropertyChanging
                Me._Anrede_Titel = value
                Me.SendPropertyChanged("Anrede_Titel")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RabattBetrag", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RabattBetrag() As System.Nullable(Of Double)
        Get
            Return Me._RabattBetrag
        End Get
        Set
            If (Me._RabattBetrag.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RabattBetrag = value
                Me.SendPropertyChanged("RabattBetrag")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Abo_Benachrichtigung", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Abo_Benachrichtigung() As String
        Get
            Return Me._Abo_Benachrichtigung
        End Get
        Set
            If (String.Equals(Me._Abo_Benachrichtigung, value) = false) Then
                Me.SendPropertyChanging
                Me._Abo_Benachrichtigung = value
                Me.SendPropertyChanged("Abo_Benachrichtigung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LetzterAbgleich", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LetzterAbgleich() As System.Nullable(Of Date)
        Get
            Return Me._LetzterAbgleich
        End Get
        Set
            If (Me._LetzterAbgleich.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LetzterAbgleich = value
                Me.SendPropertyChanged("LetzterAbgleich")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LetzteBearbeitung", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LetzteBearbeitung() As System.Nullable(Of Date)
        Get
            Return Me._LetzteBearbeitung
        End Get
        Set
            If (Me._LetzteBearbeitung.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LetzteBearbeitung = value
                Me.SendPropertyChanged("LetzteBearbeitung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InternetBestellungsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property InternetBestellungsNummer() As String
        Get
            Return Me._InternetBestellungsNummer
        End Get
        Set
            If (String.Equals(Me._InternetBestellungsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._InternetBestellungsNummer = value
                Me.SendPropertyChanged("InternetBestellungsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Anrede_Titel", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Anrede_Titel() As String
        Get
            Return Me._L_Anrede_Titel
        End Get
        Set
            If (String.Equals(Me._L_Anrede_Titel, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Anrede_Titel = value
                Me.SendPropertyChanged("L_Anrede_Titel")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Suchname", DbType:="NVarChar(40)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Suchname() As String
        Get
            Return Me._L_Suchname
        End Get
        Set
            If (String.Equals(Me._L_Suchname, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Suchname = value
                Me.SendPropertyChanged("L_Suchname")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PLZ", DbType:="NVarChar(8)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property PLZ() As String
        Get
            Return Me._PLZ
        End Get
        Set
            If (String.Equals(Me._PLZ, value) = false) Then
                Me.SendPropertyChanging
                Me._PLZ = value
                Me.SendPropertyChanged("PLZ")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RemissionsNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RemissionsNummer() As String
        Get
            Return Me._RemissionsNummer
        End Get
        Set
            If (String.Equals(Me._RemissionsNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._RemissionsNummer = value
                Me.SendPropertyChanged("RemissionsNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kundendatenblatt_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Kundendatenblatt_Gedruckt() As Boolean
        Get
            Return Me._Kundendatenblatt_Gedruckt
        End Get
        Set
            If ((Me._Kundendatenblatt_Gedruckt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Kundendatenblatt_Gedruckt = value
                Me.SendPropertyChanged("Kundendatenblatt_Gedruckt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lieferdatum", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Lieferdatum() As System.Nullable(Of Date)
        Get
            Return Me._Lieferdatum
        End Get
        Set
            If (Me._Lieferdatum.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Lieferdatum = value
                Me.SendPropertyChanged("Lieferdatum")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bestelldatum", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Bestelldatum() As System.Nullable(Of Date)
        Get
            Return Me._Bestelldatum
        End Get
        Set
            If (Me._Bestelldatum.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Bestelldatum = value
                Me.SendPropertyChanged("Bestelldatum")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MWSTVoll", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property MWSTVoll() As System.Nullable(Of Double)
        Get
            Return Me._MWSTVoll
        End Get
        Set
            If (Me._MWSTVoll.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MWSTVoll = value
                Me.SendPropertyChanged("MWSTVoll")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MWSTHalb", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property MWSTHalb() As System.Nullable(Of Double)
        Get
            Return Me._MWSTHalb
        End Get
        Set
            If (Me._MWSTHalb.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MWSTHalb = value
                Me.SendPropertyChanged("MWSTHalb")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KundenKontoGebucht", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property KundenKontoGebucht() As Boolean
        Get
            Return Me._KundenKontoGebucht
        End Get
        Set
            If ((Me._KundenKontoGebucht = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._KundenKontoGebucht = value
                Me.SendPropertyChanged("KundenKontoGebucht")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Organschaft", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Organschaft() As Boolean
        Get
            Return Me._Organschaft
        End Get
        Set
            If ((Me._Organschaft = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Organschaft = value
                Me.SendPropertyChanged("Organschaft")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RM_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property RM_Gedruckt() As Boolean
        Get
            Return Me._RM_Gedruckt
        End Get
        Set
            If ((Me._RM_Gedruckt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._RM_Gedruckt = value
                Me.SendPropertyChanged("RM_Gedruckt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GS_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property GS_Gedruckt() As Boolean
        Get
            Return Me._GS_Gedruckt
        End Get
        Set
            If ((Me._GS_Gedruckt = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._GS_Gedruckt = value
                Me.SendPropertyChanged("GS_Gedruckt")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gedruckt_Am", DbType:="DateTime", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Gedruckt_Am() As System.Nullable(Of Date)
        Get
            Return Me._Gedruckt_Am
        End Get
        Set
            If (Me._Gedruckt_Am.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Gedruckt_Am = value
                Me.SendPropertyChanged("Gedruckt_Am")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EPDruck4Kommastellen", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property EPDruck4Kommastellen() As Boolean
        Get
            Return Me._EPDruck4Kommastellen
        End Get
        Set
            If ((Me._EPDruck4Kommastellen = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._EPDruck4Kommastellen = value
                Me.SendPropertyChanged("EPDruck4Kommastellen")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LieferscheinRückgabeNummer", DbType:="VarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LieferscheinRückgabeNummer() As String
        Get
            Return Me._LieferscheinRückgabeNummer
        End Get
        Set
            If (String.Equals(Me._LieferscheinRückgabeNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._LieferscheinRückgabeNummer = value
                Me.SendPropertyChanged("LieferscheinRückgabeNummer")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anschrift", DbType:="Text", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Anschrift() As String
        Get
            Return Me._Anschrift
        End Get
        Set
            If (String.Equals(Me._Anschrift, value) = false) Then
                Me.SendPropertyChanging
                Me._Anschrift = value
                Me.SendPropertyChanged("Anschrift")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_L_Anschrift", DbType:="Text", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property L_Anschrift() As String
        Get
            Return Me._L_Anschrift
        End Get
        Set
            If (String.Equals(Me._L_Anschrift, value) = false) Then
                Me.SendPropertyChanging
                Me._L_Anschrift = value
                Me.SendPropertyChanged("L_Anschrift")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zeitmarke", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion NOT NULL", CanBeNull:=false, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Zeitmarke() As Global.System.Data.Linq.Binary
        Get
            Return Me._Zeitmarke
        End Get
        Set
            If (Object.Equals(Me._Zeitmarke, value) = false) Then
                Me.SendPropertyChanging
                Me._Zeitmarke = value
                Me.SendPropertyChanged("Zeitmarke")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LS_OhneBeschreibung", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property LS_OhneBeschreibung() As Boolean
        Get
            Return Me._LS_OhneBeschreibung
        End Get
        Set
            If ((Me._LS_OhneBeschreibung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LS_OhneBeschreibung = value
                Me.SendPropertyChanged("LS_OhneBeschreibung")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IBAN", DbType:="VarChar(34)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property IBAN() As String
        Get
            Return Me._IBAN
        End Get
        Set
            If (String.Equals(Me._IBAN, value) = false) Then
                Me.SendPropertyChanging
                Me._IBAN = value
                Me.SendPropertyChanged("IBAN")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BIC", DbType:="VarChar(11)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property BIC() As String
        Get
            Return Me._BIC
        End Get
        Set
            If (String.Equals(Me._BIC, value) = false) Then
                Me.SendPropertyChanging
                Me._BIC = value
                Me.SendPropertyChanged("BIC")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NichtEUKunde", DbType:="Bit NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property NichtEUKunde() As Boolean
        Get
            Return Me._NichtEUKunde
        End Get
        Set
            If ((Me._NichtEUKunde = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._NichtEUKunde = value
                Me.SendPropertyChanged("NichtEUKunde")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mandatsreferenz", DbType:="VarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property Mandatsreferenz() As String
        Get
            Return Me._Mandatsreferenz
        End Get
        Set
            If (String.Equals(Me._Mandatsreferenz, value) = false) Then
                Me.SendPropertyChanging
                Me._Mandatsreferenz = value
                Me.SendPropertyChanged("Mandatsreferenz")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AT_KD_SteuerregistrierNr", DbType:="VarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AT_KD_SteuerregistrierNr() As String
        Get
            Return Me._AT_KD_SteuerregistrierNr
        End Get
        Set
            If (String.Equals(Me._AT_KD_SteuerregistrierNr, value) = false) Then
                Me.SendPropertyChanging
                Me._AT_KD_SteuerregistrierNr = value
                Me.SendPropertyChanged("AT_KD_SteuerregistrierNr")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AT_Auftragsreferenz", DbType:="VarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AT_Auftragsreferenz() As String
        Get
            Return Me._AT_Auftragsreferenz
        End Get
        Set
            If (String.Equals(Me._AT_Auftragsreferenz, value) = false) Then
                Me.SendPropertyChanging
                Me._AT_Auftragsreferenz = value
                Me.SendPropertyChanged("AT_Auftragsreferenz")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AuftragsbestaetigungBetrag", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AuftragsbestaetigungBetrag() As System.Nullable(Of Double)
        Get
            Return Me._AuftragsbestaetigungBetrag
        End Get
        Set
            If (Me._AuftragsbestaetigungBetrag.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AuftragsbestaetigungBetrag = value
                Me.SendPropertyChanged("AuftragsbestaetigungBetrag")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AuftragsbestaetigungBetrag_0", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AuftragsbestaetigungBetrag_0() As System.Nullable(Of Double)
        Get
            Return Me._AuftragsbestaetigungBetrag_0
        End Get
        Set
            If (Me._AuftragsbestaetigungBetrag_0.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AuftragsbestaetigungBetrag_0 = value
                Me.SendPropertyChanged("AuftragsbestaetigungBetrag_0")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AuftragsbestaetigungBetrag_7", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AuftragsbestaetigungBetrag_7() As System.Nullable(Of Double)
        Get
            Return Me._AuftragsbestaetigungBetrag_7
        End Get
        Set
            If (Me._AuftragsbestaetigungBetrag_7.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AuftragsbestaetigungBetrag_7 = value
                Me.SendPropertyChanged("AuftragsbestaetigungBetrag_7")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AuftragsbestaetigungBetrag_16", DbType:="Float", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>  _
    Public Property AuftragsbestaetigungBetrag_16() As System.Nullable(Of Double)
        Get
            Return Me._AuftragsbestaetigungBetrag_16
        End Get
        Set
            If (Me._AuftragsbestaetigungBetrag_16.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AuftragsbestaetigungBetrag_16 = value
                Me.SendPropertyChanged("AuftragsbestaetigungBetrag_16")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="KleinteilKopf_Adressen", Storage:="_Adressen", ThisKey:="KundenNummer,Gruppe", OtherKey:="Nummer,Gruppe")>  _
    Public Property Adressen() As Global.System.Data.Linq.EntitySet(Of Adressen)
        Get
            Return Me._Adressen
        End Get
        Set
            Me._Adressen.Assign(value)
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="KleinteilKopf_KleinteilElemente", Storage:="_KleinteilElemente", ThisKey:="Nummer", OtherKey:="KopfNummer")>  _
    Public Property KleinteilElemente() As Global.System.Data.Linq.EntitySet(Of KleinteilElemente)
        Get
            Return Me._KleinteilElemente
        End Get
        Set
            Me._KleinteilElemente.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
    
    Private Sub attach_Adressen(ByVal entity As Adressen)
        Me.SendPropertyChanging
        entity.KleinteilKopf = Me
    End Sub
    
    Private Sub detach_Adressen(ByVal entity As Adressen)
        Me.SendPropertyChanging
        entity.KleinteilKopf = Nothing
    End Sub
    
    Private Sub attach_KleinteilElemente(ByVal entity As KleinteilElemente)
        Me.SendPropertyChanging
        entity.KleinteilKopf = Me
    End Sub
    
    Private Sub detach_KleinteilElemente(ByVal entity As KleinteilElemente)
        Me.SendPropertyChanging
        entity.KleinteilKopf = Nothing
    End Sub
End Class
