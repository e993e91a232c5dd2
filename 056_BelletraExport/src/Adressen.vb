' Maps one row of the dbo.Adressen table to an object for LINQ to SQL, with one property per
' column and a reference to a related KleinteilKopf row. Every column setter follows the same
' path: it compares the new value with the backing field, and only on a real change it raises
' PropertyChanging, writes the field, then raises PropertyChanged with the property name. The two
' key columns Gruppe and Nummer are state shared between their own setters and the KleinteilKopf
' association. While the association holds a value, the key setters refuse changes, and the
' association setter writes the key fields itself. The identity AdressID and the row version
' Zeitmarke are filled from the database rather than by callers.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel

''' <summary>
''' The Storage names in the column attributes below point LINQ to SQL at the private fields. Values
''' read from the database are therefore written straight into those fields without passing through
''' the setters and without raising change events. Only assignments made by program code go through
''' the change checks.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Adressen")>  _
Public Class Adressen
	Implements INotifyPropertyChanging, INotifyPropertyChanged
	
	''' <summary>
	''' A single instance with an empty property name is shared by every Adressen object and every
	''' property. As a result, PropertyChanging never says which property is about to change, and
	''' handlers can only learn that this object is about to change. Creating the instance once
	''' avoids allocating a new argument object on every assignment.
	''' </summary>
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	''' <summary>
	''' Holds the database identity value. It stays 0 on a new object until an insert is submitted
	''' and the value is read back.
	''' </summary>
	Private _AdressID As Integer
	
	''' <summary>
	''' _Gruppe and _Nummer together form the primary key (see their column attributes). They are
	''' also the local half of the KleinteilKopf association, so they are written both by their own
	''' setters and directly by the KleinteilKopf setter.
	''' </summary>
	Private _Gruppe As Byte
	
	Private _Nummer As Integer
	
	''' <summary>
	''' Holds the rowversion bytes last read back from the database. It is Nothing on an object that
	''' has not yet been inserted or loaded.
	''' </summary>
	Private _Zeitmarke As System.Data.Linq.Binary
	
	''' <summary>
	''' The String fields map to VarChar, Char, NVarChar or Text columns that allow NULL. Nothing
	''' here stands for a database NULL, and an empty string is a different value both to the
	''' database and to the setters' comparisons.
	''' </summary>
	Private _SuchName As String
	
	Private _Anrede As String
	
	Private _Anrede_Titel As String
	
	Private _Name1 As String
	
	Private _Name2 As String
	
	Private _Strasse As String
	
	Private _Land As String
	
	Private _PLZ As String
	
	Private _Ort As String
	
	Private _Telefon As String
	
	Private _Fax As String
	
	Private _eMail As String
	
	Private _Handy As String
	
	Private _UserDefTelefonBezeichnung As String
	
	Private _UserDefTelefon As String
	
	Private _Briefanrede As String
	
	Private _zuHänden As String
	
	Private _Bemerkung As String
	
	''' <summary>
	''' Nullable(Of ...) fields mirror nullable columns. HasValue False means NULL, which is
	''' distinct from a zero date or a zero number.
	''' </summary>
	Private _Anlagedatum As System.Nullable(Of Date)
	
	''' <summary>
	''' Plain Boolean fields mirror Bit NOT NULL columns. A new object starts with False in each,
	''' and that False is what an insert writes unless a caller sets the property.
	''' </summary>
	Private _Markiert As Boolean
	
	Private _BankName As String
	
	Private _BLZ As String
	
	Private _BankKontoNummer As String
	
	Private _KontoInhaber As String
	
	Private _Bankeinzung As Boolean
	
	Private _Bearbeiter As String
	
	Private _Rabatt As System.Nullable(Of Double)
	
	Private _Zahlungsfrist As System.Nullable(Of Short)
	
	Private _Skontofrist As System.Nullable(Of Short)
	
	Private _Skonto As System.Nullable(Of Double)
	
	Private _PreisGruppe As String
	
	Private _FibuKontonummer As String
	
	Private _VersandBedingung As System.Nullable(Of Byte)
	
	''' <summary>
	''' _Rabatt_Limit, _Kreditlimit and _Franko_ab use Decimal for Money columns. In contrast,
	''' _Rabatt, _Skonto and the two Guthaben fields use Double for Float columns.
	''' </summary>
	Private _Rabatt_Limit As System.Nullable(Of Decimal)
	
	Private _Kreditlimit As System.Nullable(Of Decimal)
	
	Private _UmsatzSteuerID As String
	
	Private _SozialversicherungsNr As String
	
	Private _Geburtstag As System.Nullable(Of Date)
	
	Private _Nachricht_Bestelleingang_eMail As Boolean
	
	Private _Nachricht_Bestelleingang_SMS As Boolean
	
	Private _Nachricht_Fehlermeldung_eMail As Boolean
	
	Private _Nachricht_Fehlermeldung_SMS As Boolean
	
	Private _Nachricht_Wareneingang_eMail As Boolean
	
	Private _Nachricht_Wareneingang_SMS As Boolean
	
	''' <summary>
	''' VorTextNr, SchlussTextNr and ZahlBedingNr map to Char(5), a fixed-length type that the
	''' database pads with trailing spaces. A stored AB therefore reads back as AB followed by three
	''' spaces.
	''' </summary>
	Private _VorTextNr As String
	
	Private _SchlussTextNr As String
	
	Private _ZahlBedingNr As String
	
	Private _FirmenKunde As Boolean
	
	Private _Rechnungskopien As System.Nullable(Of Short)
	
	Private _AbobenachrichtigungspreisKz As System.Nullable(Of Short)
	
	Private _Auto_RechnungsErstellung As Boolean
	
	Private _VerkehrsNr As String
	
	Private _VerlagsStammNr As String
	
	Private _Verlagsauslieferung As String
	
	Private _Unsere_Kundennummer As String
	
	Private _Kontaktperson As String
	
	Private _BAG As System.Nullable(Of Short)
	
	Private _VersandArt As String
	
	Private _Bestell_Verlagsauslieferung As Boolean
	
	Private _Franko_ab As System.Nullable(Of Decimal)
	
	Private _Könemann As Boolean
	
	Private _Remissionstage As System.Nullable(Of Short)
	
	Private _Kundendatenblatt_Gedruckt As Boolean
	
	Private _Homepage As String
	
	Private _Vormerken As Boolean
	
	Private _VNAusAdresse As Boolean
	
	Private _Bonität As System.Nullable(Of Short)
	
	Private _Jahresguthaben As System.Nullable(Of Double)
	
	Private _AktuellesGuthaben As System.Nullable(Of Double)
	
	Private _Organschaft As Boolean
	
	Private _Letzte_Änderung As System.Nullable(Of Date)
	
	Private _VVAAuslieferung As Boolean
	
	Private _BestGruppieren As Boolean
	
	Private _MitgliedIn As System.Nullable(Of Short)
	
	Private _Mitgliedsnummer As String
	
	Private _Anrufen As Boolean
	
	Private _AutoBestellung As Boolean
	
	''' <summary>
	''' _AutoBestellung_Zeit and _AutoBestellung_ZeitSA are full DateTime values. The class keeps no
	''' rule tying either of them to the _AutoBestellung flag.
	''' </summary>
	Private _AutoBestellung_Zeit As System.Nullable(Of Date)
	
	Private _FormVorlage01 As System.Nullable(Of Short)
	
	Private _FormVorlage02 As System.Nullable(Of Short)
	
	Private _KundenKartenNr As String
	
	Private _ProPositionNeueRg As Boolean
	
	Private _LS_OhneBeschreibung As Boolean
	
	Private _KeinAbholschein As Boolean
	
	Private _IBAN As String
	
	Private _BIC As String
	
	Private _BücherGilde As Boolean
	
	''' <summary>
	''' MinBestellwert, MinBestellAnzahl, LS_MWSTSatz_Voll, LS_MWSTSatz_halb and MaxPosBestellMenge
	''' are non-nullable Double fields over Float NOT NULL columns, so a new object starts with 0.0
	''' in each. Their Short companions ending in Aktion likewise start at 0.
	''' </summary>
	Private _MinBestellwert As Double
	
	Private _MinBestellwertAktion As Short
	
	Private _MinBestellAnzahl As Double
	
	Private _MinBestellAnzahlAktion As Short
	
	Private _Kunde_deaktiv As Boolean
	
	Private _LS_MWSTSatz_Voll As Double
	
	Private _LS_MWSTSatz_halb As Double
	
	Private _MaxPosBestellMenge As Double
	
	Private _MaxPosBestellMengeAktion As Short
	
	Private _AutoBestellung_ZeitSA As System.Nullable(Of Date)
	
	Private _Name3 As String
	
	''' <summary>
	''' _Mahnen is the only Boolean field in the class that is nullable, matching a Bit column
	''' without NOT NULL. It therefore has three states: True, False and Nothing.
	''' </summary>
	Private _Mahnen As System.Nullable(Of Boolean)
	
	Private _Gegenkonto As String
	
	Private _Website As String
	
	Private _VerkehrsNrLieferant As String
	
	Private _SEPAMandatsreferenz As String
	
	Private _AT_SteuerregistrierNr As String
	
	''' <summary>
	''' EntityRef is a structure that tracks both the referenced entity and whether it has been
	''' loaded or assigned. Because it is a value type, code must change it through this field
	''' itself, as the setters do. Copying it to a local and modifying the copy would leave the
	''' field untouched.
	''' </summary>
	Private _KleinteilKopf As EntityRef(Of KleinteilKopf)
	
    Public Sub New()
        MyBase.New
        ' Starting with an empty EntityRef leaves HasLoadedOrAssignedValue False. This is what
        ' lets the Gruppe and Nummer setters accept values on a new object before any
        ' KleinteilKopf is attached.
        Me._KleinteilKopf = New EntityRef(Of KleinteilKopf)
        
    End Sub
	
    ''' <summary>
    ''' AdressID is an IDENTITY column but not part of the primary key. IsDbGenerated keeps it out
    ''' of inserts, and AutoSync.Always reads it back after every insert and update. A value a
    ''' caller assigns here is not sent on insert and is replaced by the database value once the
    ''' insert is submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AdressID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AdressID() As Integer
        Get
            Return Me._AdressID
        End Get
        Set
            ' Compares integers with the = operator. Setting the same number again skips the whole
            ' block, so no events are raised for a no-op assignment.
            If ((Me._AdressID = value)  _
                        = false) Then
                ' PropertyChanging is raised before the field is written so that a listener, such
                ' as a tracking DataContext, can still see the old state. Raising it after the
                ' write would let the new value be taken for the original.
                Me.SendPropertyChanging
                Me._AdressID = value
                ' The event carries the property name rather than the field name, so bound
                ' controls can refresh just this property.
                Me.SendPropertyChanged("AdressID")
            End If
        End Set
    End Property
	
    ''' <summary>
    ''' Gruppe is one half of the composite primary key (Gruppe, Nummer). LINQ to SQL uses the pair
    ''' to recognise the same row when it is loaded more than once in one DataContext.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gruppe", DbType:="TinyInt NOT NULL", IsPrimaryKey:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Gruppe() As Byte
        Get
            Return Me._Gruppe
        End Get
        Set
            If ((Me._Gruppe = value)  _
                        = false) Then
                ' While a KleinteilKopf is loaded or assigned, the key has to match that parent. A
                ' direct change is therefore refused with
                ' ForeignKeyReferenceAlreadyHasValueException before any event fires or the field
                ' is written. To move the row to another parent, assign KleinteilKopf instead,
                ' because that setter rewrites Gruppe and Nummer itself.
                If Me._KleinteilKopf.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._Gruppe = value
                Me.SendPropertyChanged("Gruppe")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nummer is the other half of the primary key and matches KundenNummer on KleinteilKopf, per
    ''' the association's ThisKey and OtherKey.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nummer", DbType:="Int NOT NULL", IsPrimaryKey:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Nummer() As Integer
        Get
            Return Me._Nummer
        End Get
        Set
            If ((Me._Nummer = value)  _
                        = false) Then
                ' This is the same guard as for Gruppe. For example, after KleinteilKopf was set
                ' to a parent with KundenNummer 7, setting Nummer to 8 throws. Setting it to 7
                ' fails the inequality test first and does nothing.
                If Me._KleinteilKopf.HasLoadedOrAssignedValue Then
                    Throw New System.Data.Linq.ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._Nummer = value
                Me.SendPropertyChanged("Nummer")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Zeitmarke is the rowversion column, marked IsVersion. The database changes it on every
    ''' write, LINQ to SQL reads it back, and LINQ to SQL uses it to detect conflicting updates and
    ''' deletes. Every other column can therefore use UpdateCheck.Never: a concurrent change
    ''' elsewhere shows up as a different Zeitmarke, and the submit reports a change conflict.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zeitmarke", AutoSync:=AutoSync.Always, DbType:="rowversion", CanBeNull:=true, IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Zeitmarke() As System.Data.Linq.Binary
        Get
            Return Me._Zeitmarke
        End Get
        Set
            ' Binary is a reference type, so the shared Object.Equals is used, which handles
            ' Nothing on either side before calling the instance comparison. Assigning Nothing to
            ' an unset Zeitmarke therefore raises nothing.
            If (Object.Equals(Me._Zeitmarke, value) = false) Then
                Me.SendPropertyChanging
                Me._Zeitmarke = value
                Me.SendPropertyChanged("Zeitmarke")
            End If
        End Set
    End Property

    ''' <summary>
    ''' From here on, the string properties share one shape. The setter does not enforce the DbType
    ''' length, so a value longer than 40 characters is first noticed by the database when changes
    ''' are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SuchName", DbType:="VarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SuchName() As String
        Get
            Return Me._SuchName
        End Get
        Set
            ' String.Equals(a, b) is ordinal and case-sensitive, and it accepts Nothing. Nothing
            ' versus Nothing is equal, Nothing versus an empty string is not, and abc versus ABC
            ' counts as a change.
            If (String.Equals(Me._SuchName, value) = false) Then
                Me.SendPropertyChanging
                Me._SuchName = value
                Me.SendPropertyChanged("SuchName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anrede", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anrede_Titel", DbType:="VarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name1", DbType:="VarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name2", DbType:="VarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Strasse", DbType:="VarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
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

    ''' <summary>
    ''' The column holds at most three characters; a longer value passes the setter and reaches the
    ''' database as is.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Land", DbType:="VarChar(3)", UpdateCheck:=UpdateCheck.Never)>  _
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

    ''' <summary>
    ''' PLZ is kept as text rather than a number, so leading zeros survive. For example, 01234 stays
    ''' five characters instead of becoming 1234.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PLZ", DbType:="VarChar(8)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ort", DbType:="VarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telefon", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Telefon() As String
        Get
            Return Me._Telefon
        End Get
        Set
            If (String.Equals(Me._Telefon, value) = false) Then
                Me.SendPropertyChanging
                Me._Telefon = value
                Me.SendPropertyChanged("Telefon")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            If (String.Equals(Me._Fax, value) = false) Then
                Me.SendPropertyChanging
                Me._Fax = value
                Me.SendPropertyChanged("Fax")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_eMail", DbType:="VarChar(80)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property eMail() As String
        Get
            Return Me._eMail
        End Get
        Set
            If (String.Equals(Me._eMail, value) = false) Then
                Me.SendPropertyChanging
                Me._eMail = value
                Me.SendPropertyChanged("eMail")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Handy", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Handy() As String
        Get
            Return Me._Handy
        End Get
        Set
            If (String.Equals(Me._Handy, value) = false) Then
                Me.SendPropertyChanging
                Me._Handy = value
                Me.SendPropertyChanged("Handy")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserDefTelefonBezeichnung", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UserDefTelefonBezeichnung() As String
        Get
            Return Me._UserDefTelefonBezeichnung
        End Get
        Set
            If (String.Equals(Me._UserDefTelefonBezeichnung, value) = false) Then
                Me.SendPropertyChanging
                Me._UserDefTelefonBezeichnung = value
                Me.SendPropertyChanged("UserDefTelefonBezeichnung")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserDefTelefon", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UserDefTelefon() As String
        Get
            Return Me._UserDefTelefon
        End Get
        Set
            If (String.Equals(Me._UserDefTelefon, value) = false) Then
                Me.SendPropertyChanging
                Me._UserDefTelefon = value
                Me.SendPropertyChanged("UserDefTelefon")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Briefanrede", DbType:="VarChar(80)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Briefanrede() As String
        Get
            Return Me._Briefanrede
        End Get
        Set
            If (String.Equals(Me._Briefanrede, value) = false) Then
                Me.SendPropertyChanging
                Me._Briefanrede = value
                Me.SendPropertyChanged("Briefanrede")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_zuHänden", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property zuHänden() As String
        Get
            Return Me._zuHänden
        End Get
        Set
            If (String.Equals(Me._zuHänden, value) = false) Then
                Me.SendPropertyChanging
                Me._zuHänden = value
                Me.SendPropertyChanged("zuHänden")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Bemerkung maps to Text and has no length in its DbType, unlike the VarChar columns around
    ''' it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bemerkung", DbType:="Text", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Bemerkung() As String
        Get
            Return Me._Bemerkung
        End Get
        Set
            If (String.Equals(Me._Bemerkung, value) = false) Then
                Me.SendPropertyChanging
                Me._Bemerkung = value
                Me.SendPropertyChanged("Bemerkung")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The DateTime column type covers a narrower range than .NET Date. An out-of-range value
    ''' passes this setter and is only rejected when changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anlagedatum", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Anlagedatum() As System.Nullable(Of Date)
        Get
            Return Me._Anlagedatum
        End Get
        Set
            ' Nullable Equals treats two Nothing values as equal and Nothing versus a value as
            ' different. Dates are compared including their time part, so moving a date by one
            ' second counts as a change.
            If (Me._Anlagedatum.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Anlagedatum = value
                Me.SendPropertyChanged("Anlagedatum")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Markiert, like the other Bit NOT NULL properties, compares Booleans with =, so only a flip
    ''' between True and False raises events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Markiert", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Markiert() As Boolean
        Get
            Return Me._Markiert
        End Get
        Set
            If ((Me._Markiert = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Markiert = value
                Me.SendPropertyChanged("Markiert")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankName", DbType:="VarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BankName() As String
        Get
            Return Me._BankName
        End Get
        Set
            If (String.Equals(Me._BankName, value) = false) Then
                Me.SendPropertyChanging
                Me._BankName = value
                Me.SendPropertyChanged("BankName")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BLZ", DbType:="VarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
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

    ''' <summary>
    ''' The account number is text, so leading zeros are kept and the setter applies no numeric or
    ''' format check.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankKontoNummer", DbType:="VarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BankKontoNummer() As String
        Get
            Return Me._BankKontoNummer
        End Get
        Set
            If (String.Equals(Me._BankKontoNummer, value) = false) Then
                Me.SendPropertyChanging
                Me._BankKontoNummer = value
                Me.SendPropertyChanged("BankKontoNummer")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KontoInhaber", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bankeinzung", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Bankeinzung() As Boolean
        Get
            Return Me._Bankeinzung
        End Get
        Set
            If ((Me._Bankeinzung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Bankeinzung = value
                Me.SendPropertyChanged("Bankeinzung")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bearbeiter", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Bearbeiter() As String
        Get
            Return Me._Bearbeiter
        End Get
        Set
            If (String.Equals(Me._Bearbeiter, value) = false) Then
                Me.SendPropertyChanging
                Me._Bearbeiter = value
                Me.SendPropertyChanged("Bearbeiter")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Float maps to Double, which holds a fraction such as 0.1 only approximately in binary
    ''' floating point. The Money columns, which map to Decimal, keep such fractions exact.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rabatt", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Rabatt() As System.Nullable(Of Double)
        Get
            Return Me._Rabatt
        End Get
        Set
            ' Nullable(Of Double).Equals relies on Double.Equals, which treats NaN as equal to
            ' NaN. Assigning NaN twice here therefore raises events only once, unlike the = test
            ' used by the non-nullable Double properties.
            If (Me._Rabatt.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Rabatt = value
                Me.SendPropertyChanged("Rabatt")
            End If
        End Set
    End Property

    ''' <summary>
    ''' SmallInt maps to Short, with a range of -32768 to 32767. A larger number fails with an
    ''' OverflowException when the caller converts it to Short, before this setter runs.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zahlungsfrist", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Zahlungsfrist() As System.Nullable(Of Short)
        Get
            Return Me._Zahlungsfrist
        End Get
        Set
            If (Me._Zahlungsfrist.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Zahlungsfrist = value
                Me.SendPropertyChanged("Zahlungsfrist")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Skontofrist", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Skontofrist() As System.Nullable(Of Short)
        Get
            Return Me._Skontofrist
        End Get
        Set
            If (Me._Skontofrist.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Skontofrist = value
                Me.SendPropertyChanged("Skontofrist")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Skonto", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreisGruppe", DbType:="VarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PreisGruppe() As String
        Get
            Return Me._PreisGruppe
        End Get
        Set
            If (String.Equals(Me._PreisGruppe, value) = false) Then
                Me.SendPropertyChanging
                Me._PreisGruppe = value
                Me.SendPropertyChanged("PreisGruppe")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FibuKontonummer", DbType:="VarChar(12)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FibuKontonummer() As String
        Get
            Return Me._FibuKontonummer
        End Get
        Set
            If (String.Equals(Me._FibuKontonummer, value) = false) Then
                Me.SendPropertyChanging
                Me._FibuKontonummer = value
                Me.SendPropertyChanged("FibuKontonummer")
            End If
        End Set
    End Property

    ''' <summary>
    ''' TinyInt maps to Byte, so VersandBedingung can hold only 0 to 255 or Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VersandBedingung", DbType:="TinyInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VersandBedingung() As System.Nullable(Of Byte)
        Get
            Return Me._VersandBedingung
        End Get
        Set
            If (Me._VersandBedingung.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._VersandBedingung = value
                Me.SendPropertyChanged("VersandBedingung")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Money maps to Decimal, so an amount like 19.99 is held exactly. The column itself stores
    ''' four decimal places.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rabatt_Limit", DbType:="Money", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Rabatt_Limit() As System.Nullable(Of Decimal)
        Get
            Return Me._Rabatt_Limit
        End Get
        Set
            If (Me._Rabatt_Limit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Rabatt_Limit = value
                Me.SendPropertyChanged("Rabatt_Limit")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and 0 are different values here: Nothing is stored as NULL, while 0 is stored as a
    ''' zero amount. Switching between them raises change events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kreditlimit", DbType:="Money", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Kreditlimit() As System.Nullable(Of Decimal)
        Get
            Return Me._Kreditlimit
        End Get
        Set
            If (Me._Kreditlimit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Kreditlimit = value
                Me.SendPropertyChanged("Kreditlimit")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UmsatzSteuerID", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UmsatzSteuerID() As String
        Get
            Return Me._UmsatzSteuerID
        End Get
        Set
            If (String.Equals(Me._UmsatzSteuerID, value) = false) Then
                Me.SendPropertyChanging
                Me._UmsatzSteuerID = value
                Me.SendPropertyChanged("UmsatzSteuerID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SozialversicherungsNr", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SozialversicherungsNr() As String
        Get
            Return Me._SozialversicherungsNr
        End Get
        Set
            If (String.Equals(Me._SozialversicherungsNr, value) = false) Then
                Me.SendPropertyChanging
                Me._SozialversicherungsNr = value
                Me.SendPropertyChanged("SozialversicherungsNr")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Geburtstag", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Geburtstag() As System.Nullable(Of Date)
        Get
            Return Me._Geburtstag
        End Get
        Set
            If (Me._Geburtstag.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Geburtstag = value
                Me.SendPropertyChanged("Geburtstag")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The six Nachricht_ flags are independent Bit NOT NULL columns. The class enforces no link
    ''' between an eMail flag and its SMS counterpart.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nachricht_Bestelleingang_eMail", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Nachricht_Bestelleingang_eMail() As Boolean
        Get
            Return Me._Nachricht_Bestelleingang_eMail
        End Get
        Set
            If ((Me._Nachricht_Bestelleingang_eMail = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Nachricht_Bestelleingang_eMail = value
                Me.SendPropertyChanged("Nachricht_Bestelleingang_eMail")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nachricht_Bestelleingang_SMS", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Nachricht_Bestelleingang_SMS() As Boolean
        Get
            Return Me._Nachricht_Bestelleingang_SMS
        End Get
        Set
            If ((Me._Nachricht_Bestelleingang_SMS = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Nachricht_Bestelleingang_SMS = value
                Me.SendPropertyChanged("Nachricht_Bestelleingang_SMS")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nachricht_Fehlermeldung_eMail", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Nachricht_Fehlermeldung_eMail() As Boolean
        Get
            Return Me._Nachricht_Fehlermeldung_eMail
        End Get
        Set
            If ((Me._Nachricht_Fehlermeldung_eMail = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Nachricht_Fehlermeldung_eMail = value
                Me.SendPropertyChanged("Nachricht_Fehlermeldung_eMail")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nachricht_Fehlermeldung_SMS", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Nachricht_Fehlermeldung_SMS() As Boolean
        Get
            Return Me._Nachricht_Fehlermeldung_SMS
        End Get
        Set
            If ((Me._Nachricht_Fehlermeldung_SMS = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Nachricht_Fehlermeldung_SMS = value
                Me.SendPropertyChanged("Nachricht_Fehlermeldung_SMS")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nachricht_Wareneingang_eMail", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Nachricht_Wareneingang_eMail() As Boolean
        Get
            Return Me._Nachricht_Wareneingang_eMail
        End Get
        Set
            If ((Me._Nachricht_Wareneingang_eMail = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Nachricht_Wareneingang_eMail = value
                Me.SendPropertyChanged("Nachricht_Wareneingang_eMail")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Nachricht_Wareneingang_SMS", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Nachricht_Wareneingang_SMS() As Boolean
        Get
            Return Me._Nachricht_Wareneingang_SMS
        End Get
        Set
            If ((Me._Nachricht_Wareneingang_SMS = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Nachricht_Wareneingang_SMS = value
                Me.SendPropertyChanged("Nachricht_Wareneingang_SMS")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VorTextNr", DbType:="Char(5)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VorTextNr() As String
        Get
            Return Me._VorTextNr
        End Get
        Set
            ' Because Char(5) pads, a loaded VorTextNr may carry trailing spaces. Assigning the
            ' unpadded text then fails this test (AB versus AB plus three spaces) and raises a
            ' change, even though the database stores the same padded value.
            If (String.Equals(Me._VorTextNr, value) = false) Then
                Me.SendPropertyChanging
                Me._VorTextNr = value
                Me.SendPropertyChanged("VorTextNr")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SchlussTextNr", DbType:="Char(5)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SchlussTextNr() As String
        Get
            Return Me._SchlussTextNr
        End Get
        Set
            If (String.Equals(Me._SchlussTextNr, value) = false) Then
                Me.SendPropertyChanging
                Me._SchlussTextNr = value
                Me.SendPropertyChanged("SchlussTextNr")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ZahlBedingNr", DbType:="Char(5)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ZahlBedingNr() As String
        Get
            Return Me._ZahlBedingNr
        End Get
        Set
            If (String.Equals(Me._ZahlBedingNr, value) = false) Then
                Me.SendPropertyChanging
                Me._ZahlBedingNr = value
                Me.SendPropertyChanged("ZahlBedingNr")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FirmenKunde", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FirmenKunde() As Boolean
        Get
            Return Me._FirmenKunde
        End Get
        Set
            If ((Me._FirmenKunde = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._FirmenKunde = value
                Me.SendPropertyChanged("FirmenKunde")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Rechnungskopien", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Rechnungskopien() As System.Nullable(Of Short)
        Get
            Return Me._Rechnungskopien
        End Get
        Set
            If (Me._Rechnungskopien.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Rechnungskopien = value
                Me.SendPropertyChanged("Rechnungskopien")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AbobenachrichtigungspreisKz", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AbobenachrichtigungspreisKz() As System.Nullable(Of Short)
        Get
            Return Me._AbobenachrichtigungspreisKz
        End Get
        Set
            If (Me._AbobenachrichtigungspreisKz.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AbobenachrichtigungspreisKz = value
                Me.SendPropertyChanged("AbobenachrichtigungspreisKz")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Auto_RechnungsErstellung", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Auto_RechnungsErstellung() As Boolean
        Get
            Return Me._Auto_RechnungsErstellung
        End Get
        Set
            If ((Me._Auto_RechnungsErstellung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Auto_RechnungsErstellung = value
                Me.SendPropertyChanged("Auto_RechnungsErstellung")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VerkehrsNr", DbType:="VarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VerkehrsNr() As String
        Get
            Return Me._VerkehrsNr
        End Get
        Set
            If (String.Equals(Me._VerkehrsNr, value) = false) Then
                Me.SendPropertyChanging
                Me._VerkehrsNr = value
                Me.SendPropertyChanged("VerkehrsNr")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VerlagsStammNr", DbType:="VarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VerlagsStammNr() As String
        Get
            Return Me._VerlagsStammNr
        End Get
        Set
            If (String.Equals(Me._VerlagsStammNr, value) = false) Then
                Me.SendPropertyChanging
                Me._VerlagsStammNr = value
                Me.SendPropertyChanged("VerlagsStammNr")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Verlagsauslieferung", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Verlagsauslieferung() As String
        Get
            Return Me._Verlagsauslieferung
        End Get
        Set
            If (String.Equals(Me._Verlagsauslieferung, value) = false) Then
                Me.SendPropertyChanging
                Me._Verlagsauslieferung = value
                Me.SendPropertyChanged("Verlagsauslieferung")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The database column name contains a space, so Name gives it in square brackets for SQL, and
    ''' the property and field use an underscore instead. The mapping depends on Name and Storage,
    ''' not on the property name.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="[Unsere Kundennummer]", Storage:="_Unsere_Kundennummer", DbType:="VarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Unsere_Kundennummer() As String
        Get
            Return Me._Unsere_Kundennummer
        End Get
        Set
            If (String.Equals(Me._Unsere_Kundennummer, value) = false) Then
                Me.SendPropertyChanging
                Me._Unsere_Kundennummer = value
                Me.SendPropertyChanged("Unsere_Kundennummer")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kontaktperson", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Kontaktperson() As String
        Get
            Return Me._Kontaktperson
        End Get
        Set
            If (String.Equals(Me._Kontaktperson, value) = false) Then
                Me.SendPropertyChanging
                Me._Kontaktperson = value
                Me.SendPropertyChanged("Kontaktperson")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BAG", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BAG() As System.Nullable(Of Short)
        Get
            Return Me._BAG
        End Get
        Set
            If (Me._BAG.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._BAG = value
                Me.SendPropertyChanged("BAG")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VersandArt", DbType:="VarChar(3)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VersandArt() As String
        Get
            Return Me._VersandArt
        End Get
        Set
            If (String.Equals(Me._VersandArt, value) = false) Then
                Me.SendPropertyChanging
                Me._VersandArt = value
                Me.SendPropertyChanged("VersandArt")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bestell_Verlagsauslieferung", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Bestell_Verlagsauslieferung() As Boolean
        Get
            Return Me._Bestell_Verlagsauslieferung
        End Get
        Set
            If ((Me._Bestell_Verlagsauslieferung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Bestell_Verlagsauslieferung = value
                Me.SendPropertyChanged("Bestell_Verlagsauslieferung")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This uses the same bracketed column naming as Unsere_Kundennummer, here for a Money column
    ''' mapped to Decimal.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Name:="[Franko ab]", Storage:="_Franko_ab", DbType:="Money", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Franko_ab() As System.Nullable(Of Decimal)
        Get
            Return Me._Franko_ab
        End Get
        Set
            If (Me._Franko_ab.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Franko_ab = value
                Me.SendPropertyChanged("Franko_ab")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Könemann", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Könemann() As Boolean
        Get
            Return Me._Könemann
        End Get
        Set
            If ((Me._Könemann = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Könemann = value
                Me.SendPropertyChanged("Könemann")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Remissionstage", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Remissionstage() As System.Nullable(Of Short)
        Get
            Return Me._Remissionstage
        End Get
        Set
            If (Me._Remissionstage.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Remissionstage = value
                Me.SendPropertyChanged("Remissionstage")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kundendatenblatt_Gedruckt", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Homepage", DbType:="VarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Homepage() As String
        Get
            Return Me._Homepage
        End Get
        Set
            If (String.Equals(Me._Homepage, value) = false) Then
                Me.SendPropertyChanging
                Me._Homepage = value
                Me.SendPropertyChanged("Homepage")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Vormerken", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Vormerken() As Boolean
        Get
            Return Me._Vormerken
        End Get
        Set
            If ((Me._Vormerken = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Vormerken = value
                Me.SendPropertyChanged("Vormerken")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VNAusAdresse", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VNAusAdresse() As Boolean
        Get
            Return Me._VNAusAdresse
        End Get
        Set
            If ((Me._VNAusAdresse = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._VNAusAdresse = value
                Me.SendPropertyChanged("VNAusAdresse")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Bonität", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Bonität() As System.Nullable(Of Short)
        Get
            Return Me._Bonität
        End Get
        Set
            If (Me._Bonität.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Bonität = value
                Me.SendPropertyChanged("Bonität")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Jahresguthaben", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Jahresguthaben() As System.Nullable(Of Double)
        Get
            Return Me._Jahresguthaben
        End Get
        Set
            If (Me._Jahresguthaben.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Jahresguthaben = value
                Me.SendPropertyChanged("Jahresguthaben")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AktuellesGuthaben", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AktuellesGuthaben() As System.Nullable(Of Double)
        Get
            Return Me._AktuellesGuthaben
        End Get
        Set
            If (Me._AktuellesGuthaben.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AktuellesGuthaben = value
                Me.SendPropertyChanged("AktuellesGuthaben")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Organschaft", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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

    ''' <summary>
    ''' Nothing in this class updates Letzte_Änderung on its own. It changes only when a caller
    ''' assigns it or when a row is loaded.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Letzte_Änderung", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Letzte_Änderung() As System.Nullable(Of Date)
        Get
            Return Me._Letzte_Änderung
        End Get
        Set
            If (Me._Letzte_Änderung.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Letzte_Änderung = value
                Me.SendPropertyChanged("Letzte_Änderung")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VVAAuslieferung", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VVAAuslieferung() As Boolean
        Get
            Return Me._VVAAuslieferung
        End Get
        Set
            If ((Me._VVAAuslieferung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._VVAAuslieferung = value
                Me.SendPropertyChanged("VVAAuslieferung")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BestGruppieren", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BestGruppieren() As Boolean
        Get
            Return Me._BestGruppieren
        End Get
        Set
            If ((Me._BestGruppieren = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._BestGruppieren = value
                Me.SendPropertyChanged("BestGruppieren")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MitgliedIn", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MitgliedIn() As System.Nullable(Of Short)
        Get
            Return Me._MitgliedIn
        End Get
        Set
            If (Me._MitgliedIn.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._MitgliedIn = value
                Me.SendPropertyChanged("MitgliedIn")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mitgliedsnummer", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Mitgliedsnummer() As String
        Get
            Return Me._Mitgliedsnummer
        End Get
        Set
            If (String.Equals(Me._Mitgliedsnummer, value) = false) Then
                Me.SendPropertyChanging
                Me._Mitgliedsnummer = value
                Me.SendPropertyChanged("Mitgliedsnummer")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anrufen", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Anrufen() As Boolean
        Get
            Return Me._Anrufen
        End Get
        Set
            If ((Me._Anrufen = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Anrufen = value
                Me.SendPropertyChanged("Anrufen")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AutoBestellung", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AutoBestellung() As Boolean
        Get
            Return Me._AutoBestellung
        End Get
        Set
            If ((Me._AutoBestellung = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._AutoBestellung = value
                Me.SendPropertyChanged("AutoBestellung")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AutoBestellung_Zeit", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AutoBestellung_Zeit() As System.Nullable(Of Date)
        Get
            Return Me._AutoBestellung_Zeit
        End Get
        Set
            If (Me._AutoBestellung_Zeit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AutoBestellung_Zeit = value
                Me.SendPropertyChanged("AutoBestellung_Zeit")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FormVorlage01", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FormVorlage01() As System.Nullable(Of Short)
        Get
            Return Me._FormVorlage01
        End Get
        Set
            If (Me._FormVorlage01.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FormVorlage01 = value
                Me.SendPropertyChanged("FormVorlage01")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FormVorlage02", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FormVorlage02() As System.Nullable(Of Short)
        Get
            Return Me._FormVorlage02
        End Get
        Set
            If (Me._FormVorlage02.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._FormVorlage02 = value
                Me.SendPropertyChanged("FormVorlage02")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KundenKartenNr", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property KundenKartenNr() As String
        Get
            Return Me._KundenKartenNr
        End Get
        Set
            If (String.Equals(Me._KundenKartenNr, value) = false) Then
                Me.SendPropertyChanging
                Me._KundenKartenNr = value
                Me.SendPropertyChanged("KundenKartenNr")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ProPositionNeueRg", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ProPositionNeueRg() As Boolean
        Get
            Return Me._ProPositionNeueRg
        End Get
        Set
            If ((Me._ProPositionNeueRg = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ProPositionNeueRg = value
                Me.SendPropertyChanged("ProPositionNeueRg")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LS_OhneBeschreibung", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_KeinAbholschein", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property KeinAbholschein() As Boolean
        Get
            Return Me._KeinAbholschein
        End Get
        Set
            If ((Me._KeinAbholschein = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._KeinAbholschein = value
                Me.SendPropertyChanged("KeinAbholschein")
            End If
        End Set
    End Property

    ''' <summary>
    ''' IBAN allows up to 34 characters. The setter checks neither the format nor the check digits
    ''' and only compares the text.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IBAN", DbType:="VarChar(34)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BIC", DbType:="VarChar(11)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BücherGilde", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BücherGilde() As Boolean
        Get
            Return Me._BücherGilde
        End Get
        Set
            If ((Me._BücherGilde = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._BücherGilde = value
                Me.SendPropertyChanged("BücherGilde")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MinBestellwert", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MinBestellwert() As Double
        Get
            Return Me._MinBestellwert
        End Get
        Set
            ' Double = returns False for NaN compared with NaN. Assigning NaN when the field
            ' already holds NaN therefore still raises both events, while ordinary numbers behave
            ' as in the other setters.
            If ((Me._MinBestellwert = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._MinBestellwert = value
                Me.SendPropertyChanged("MinBestellwert")
            End If
        End Set
    End Property

    ''' <summary>
    ''' SmallInt NOT NULL maps to a plain Short. Unlike the nullable SmallInt properties, it cannot
    ''' represent a missing value and starts at 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MinBestellwertAktion", DbType:="SmallInt NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MinBestellwertAktion() As Short
        Get
            Return Me._MinBestellwertAktion
        End Get
        Set
            If ((Me._MinBestellwertAktion = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._MinBestellwertAktion = value
                Me.SendPropertyChanged("MinBestellwertAktion")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MinBestellAnzahl", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MinBestellAnzahl() As Double
        Get
            Return Me._MinBestellAnzahl
        End Get
        Set
            If ((Me._MinBestellAnzahl = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._MinBestellAnzahl = value
                Me.SendPropertyChanged("MinBestellAnzahl")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MinBestellAnzahlAktion", DbType:="SmallInt NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MinBestellAnzahlAktion() As Short
        Get
            Return Me._MinBestellAnzahlAktion
        End Get
        Set
            If ((Me._MinBestellAnzahlAktion = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._MinBestellAnzahlAktion = value
                Me.SendPropertyChanged("MinBestellAnzahlAktion")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kunde_deaktiv is an ordinary flag column. Setting it does not touch any other property or
    ''' the association.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Kunde_deaktiv", DbType:="Bit NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Kunde_deaktiv() As Boolean
        Get
            Return Me._Kunde_deaktiv
        End Get
        Set
            If ((Me._Kunde_deaktiv = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Kunde_deaktiv = value
                Me.SendPropertyChanged("Kunde_deaktiv")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LS_MWSTSatz_Voll and LS_MWSTSatz_halb are two independent Double columns. The class neither
    ''' derives one from the other nor checks a range.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LS_MWSTSatz_Voll", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LS_MWSTSatz_Voll() As Double
        Get
            Return Me._LS_MWSTSatz_Voll
        End Get
        Set
            If ((Me._LS_MWSTSatz_Voll = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LS_MWSTSatz_Voll = value
                Me.SendPropertyChanged("LS_MWSTSatz_Voll")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LS_MWSTSatz_halb", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LS_MWSTSatz_halb() As Double
        Get
            Return Me._LS_MWSTSatz_halb
        End Get
        Set
            If ((Me._LS_MWSTSatz_halb = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._LS_MWSTSatz_halb = value
                Me.SendPropertyChanged("LS_MWSTSatz_halb")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MaxPosBestellMenge", DbType:="Float NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MaxPosBestellMenge() As Double
        Get
            Return Me._MaxPosBestellMenge
        End Get
        Set
            If ((Me._MaxPosBestellMenge = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._MaxPosBestellMenge = value
                Me.SendPropertyChanged("MaxPosBestellMenge")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MaxPosBestellMengeAktion", DbType:="SmallInt NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MaxPosBestellMengeAktion() As Short
        Get
            Return Me._MaxPosBestellMengeAktion
        End Get
        Set
            If ((Me._MaxPosBestellMengeAktion = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._MaxPosBestellMengeAktion = value
                Me.SendPropertyChanged("MaxPosBestellMengeAktion")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AutoBestellung_ZeitSA", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AutoBestellung_ZeitSA() As System.Nullable(Of Date)
        Get
            Return Me._AutoBestellung_ZeitSA
        End Get
        Set
            If (Me._AutoBestellung_ZeitSA.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AutoBestellung_ZeitSA = value
                Me.SendPropertyChanged("AutoBestellung_ZeitSA")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Name3 maps to NVarChar, a Unicode type, while Name1 and Name2 are VarChar. Characters
    ''' outside the database code page survive in Name3 but may be replaced in the VarChar columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Name3", DbType:="NVarChar(40)", UpdateCheck:=UpdateCheck.Never)>  _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mahnen", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Mahnen() As System.Nullable(Of Boolean)
        Get
            Return Me._Mahnen
        End Get
        Set
            ' Because Mahnen is a nullable Bit, the setter uses Nullable Equals. Going from
            ' Nothing to False counts as a change and raises events.
            If (Me._Mahnen.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Mahnen = value
                Me.SendPropertyChanged("Mahnen")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Gegenkonto", DbType:="VarChar(12)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Gegenkonto() As String
        Get
            Return Me._Gegenkonto
        End Get
        Set
            If (String.Equals(Me._Gegenkonto, value) = false) Then
                Me.SendPropertyChanging
                Me._Gegenkonto = value
                Me.SendPropertyChanged("Gegenkonto")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Website is NVarChar(160) while Homepage is VarChar(50). They are separate columns, and
    ''' neither setter reads or writes the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Website", DbType:="NVarChar(160)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Website() As String
        Get
            Return Me._Website
        End Get
        Set
            If (String.Equals(Me._Website, value) = false) Then
                Me.SendPropertyChanging
                Me._Website = value
                Me.SendPropertyChanged("Website")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VerkehrsNrLieferant", DbType:="VarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property VerkehrsNrLieferant() As String
        Get
            Return Me._VerkehrsNrLieferant
        End Get
        Set
            If (String.Equals(Me._VerkehrsNrLieferant, value) = false) Then
                Me.SendPropertyChanging
                Me._VerkehrsNrLieferant = value
                Me.SendPropertyChanged("VerkehrsNrLieferant")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SEPAMandatsreferenz", DbType:="VarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SEPAMandatsreferenz() As String
        Get
            Return Me._SEPAMandatsreferenz
        End Get
        Set
            If (String.Equals(Me._SEPAMandatsreferenz, value) = false) Then
                Me.SendPropertyChanging
                Me._SEPAMandatsreferenz = value
                Me.SendPropertyChanged("SEPAMandatsreferenz")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AT_SteuerregistrierNr", DbType:="VarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AT_SteuerregistrierNr() As String
        Get
            Return Me._AT_SteuerregistrierNr
        End Get
        Set
            If (String.Equals(Me._AT_SteuerregistrierNr, value) = false) Then
                Me.SendPropertyChanging
                Me._AT_SteuerregistrierNr = value
                Me.SendPropertyChanged("AT_SteuerregistrierNr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Links this row to the KleinteilKopf row with the matching key: this object's Nummer matches
    ''' KundenNummer there, and Gruppe matches Gruppe. IsForeignKey marks this side as the one
    ''' holding the key columns. The related object keeps an Adressen collection, which the setter
    ''' below keeps in step.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="KleinteilKopf_Adressen", Storage:="_KleinteilKopf", ThisKey:="Nummer,Gruppe", OtherKey:="KundenNummer,Gruppe", IsForeignKey:=true)> _
    Public Property KleinteilKopf() As KleinteilKopf
        Get
            ' Returns the referenced entity. When the object came from a DataContext with deferred
            ' loading, the first read can run a query for the related row.
            Return Me._KleinteilKopf.Entity
        End Get
        Set
            ' previousValue is captured before anything changes, so the old parent can still be
            ' detached after the reference is overwritten.
            Dim previousValue As KleinteilKopf = Me._KleinteilKopf.Entity
            ' The body runs when the new value differs from the current one, or when the reference
            ' was never loaded or assigned. Worked case: on a new object, assigning Nothing
            ' compares Nothing with Nothing, which is equal, but HasLoadedOrAssignedValue is
            ' False, so the body still runs. It sets Nummer and Gruppe to 0 and leaves the
            ' reference marked as assigned, after which the Nummer and Gruppe setters throw on any
            ' new value.
            If (Not (Object.Equals(previousValue, value)) OrElse (Me._KleinteilKopf.HasLoadedOrAssignedValue = false)) Then
                ' A single PropertyChanging covers the reference and both key fields, which the
                ' body then writes without going through their setters.
                Me.SendPropertyChanging
                ' The reference is cleared before the old parent's collection is touched. While
                ' Remove runs, this object no longer points at the old parent.
                If (Not (previousValue) Is Nothing) Then
                    Me._KleinteilKopf.Entity = Nothing
                    previousValue.Adressen.Remove(Me)
                End If
                ' Assigning Entity marks the EntityRef as assigned, which from now on blocks
                ' direct changes to Gruppe and Nummer.
                Me._KleinteilKopf.Entity = value
                If (Not (value) Is Nothing) Then
                    ' Adding this object to the new parent's Adressen collection keeps both sides
                    ' of the relation consistent in memory, before any submit.
                    value.Adressen.Add(Me)
                    ' The key fields are written directly because the Nummer and Gruppe setters
                    ' would throw now that the reference holds a value. For example, a parent with
                    ' KundenNummer 4711 and Gruppe 2 leaves _Nummer at 4711 and _Gruppe at 2.
                    Me._Nummer = value.KundenNummer
                    Me._Gruppe = value.Gruppe
                Else
                    ' Without a parent, both key fields fall back to their type defaults, since
                    ' CType(Nothing, Integer) and CType(Nothing, Byte) are both 0. Detaching
                    ' therefore also changes this object's primary key to Gruppe 0 and Nummer 0.
                    Me._Nummer = CType(Nothing,Integer)
                    Me._Gruppe = CType(Nothing,Byte)
                End If
                ' Only the name KleinteilKopf is announced. Observers of Nummer or Gruppe are not
                ' told that those values changed inside this setter.
                Me.SendPropertyChanged("KleinteilKopf")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic backs each event with a hidden delegate field named after the event with Event
    ''' appended, namely PropertyChangingEvent and PropertyChangedEvent. The two Send methods below
    ''' test these fields.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every setter calls this before writing its field. It is Overridable, so a subclass can add
    ''' work around the notice, but an override that skips the base call stops the event from
    ''' reaching listeners.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' The event is raised only when at least one handler is attached. Without handlers,
        ' nothing is invoked.
        If (Not (PropertyChangingEvent) Is Nothing) Then
            ' It always passes the shared empty argument object, so the property name is never
            ' part of this notice.
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Called after the field has been written, with the public property name, so handlers see the
    ''' new value when they read the property.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        If (Not (PropertyChangedEvent) Is Nothing) Then
            ' A new PropertyChangedEventArgs is built per call because each call carries a
            ' different name, unlike the shared object used for PropertyChanging.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
