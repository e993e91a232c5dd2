' Exposes one row of the closing table as typed properties for data binding. Each getter reads its
' column from Row by name and passes the value through the matching UtilInt, UtilDouble,
' UtilString, UtilDate or UtilBool NZ call; Zeitmarke is the exception and returns the raw value.
' Each setter writes the column and then raises PropertyChanged with its own property name. The
' row and the table adapter both come in through the constructor. Nothing reaches the database
' until Speichern or Löschen hand the row to that adapter's Update, so the setters on their own
' only change the row held in memory.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' Wraps one closing (Kasse_AbschlussDatenRow) for binding: the fields are read from and written
''' to that row; Speichern and Löschen write it through the adapter it was made with.
''' </summary>
Public Class clsDaten_AbschlussDaten_Row
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Backing field for Row. Every column property goes through the Row property, so it acts on
    ''' whichever row is stored here at the moment of the call. If this is Nothing, every getter and
    ''' setter throws a NullReferenceException.
    ''' </summary>
    Private m_Row As Kasse_AbschlussDaten.Kasse_AbschlussDatenRow
    ''' <summary>
    ''' Public, so the owner can swap in another closing row while keeping the same wrapper.
    ''' Speichern and Löschen still use the adapter passed to the constructor, whatever row is set
    ''' here later.
    ''' </summary>
    Public Property Row() As Kasse_AbschlussDaten.Kasse_AbschlussDatenRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As Kasse_AbschlussDaten.Kasse_AbschlussDatenRow)
            ' The row is stored before the notification is raised. A handler that reads any
            ' property during the event therefore already sees values from the new row.
            m_Row = value
            ' Only the name "Row" is raised. Bindings to the single column properties get no
            ' separate notice, so they must react to "Row" to refresh all fields after a swap.
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>The register of the closing (column Kasse).</summary>
    Public Property KassenNr As Integer
        Get
            ' Reads column Kasse, the same column the Kasse property uses. The two properties
            ' therefore always return the same number for one row.
            Return UtilInt.NZ(Row("Kasse"))
        End Get
        Set(value As Integer)
            ' Writes column Kasse but raises only "KassenNr", so a binding on the Kasse property
            ' is not told of this change. Kasse's own setter likewise raises only "Kasse".
            Row("Kasse") = value : PropertyChanged("KassenNr")
        End Set
    End Property

    Public Property ID As Integer
        Get
            ' Columns are looked up by name through the row's indexer. A name missing from the
            ' table throws ArgumentException the first time the property is read or written, not
            ' when the wrapper is built.
            Return UtilInt.NZ(Row("ID"))
        End Get
        Set(value As Integer)
            ' Writing a column of an Unchanged row makes it Modified, and an Added row stays
            ' Added. Speichern later chooses between update and insert from this state.
            Row("ID") = value : PropertyChanged("ID")
        End Set
    End Property
    Public Property Kasse As Integer
        Get
            ' Same column as KassenNr, read through the same UtilInt.NZ call.
            Return UtilInt.NZ(Row("Kasse"))
        End Get
        Set(value As Integer)
            Row("Kasse") = value : PropertyChanged("Kasse")
        End Set
    End Property
    Public Property AbschlussNr As Integer
        Get
            Return UtilInt.NZ(Row("AbschlussNr"))
        End Get
        Set(value As Integer)
            Row("AbschlussNr") = value : PropertyChanged("AbschlussNr")
        End Set
    End Property
    Public Property AbschlussID As String
        Get
            ' String columns are read through UtilString.NZ. The setter stores the given string as
            ' is, with no trimming or length check here.
            Return UtilString.NZ(Row("AbschlussID"))
        End Get
        Set(value As String)
            Row("AbschlussID") = value : PropertyChanged("AbschlussID")
        End Set
    End Property
    Public Property Bar As Double
        Get
            ' Money columns are Double throughout this class. No rounding to cents happens on read
            ' or write, so whatever a caller computes is stored unchanged.
            Return UtilDouble.NZ(Row("Bar"))
        End Get
        Set(value As Double)
            ' The column is written first and the event raised after. For example, Bar = 12.5
            ' stores 12.5 in column Bar, and a handler for "Bar" that reads Bar then gets 12.5.
            Row("Bar") = value : PropertyChanged("Bar")
        End Set
    End Property
    Public Property Lastschriften_Ist As Double
        Get
            ' The _Ist and _Soll properties are independent columns. This class never derives one
            ' from the other, so a caller that changes one must set the related ones itself.
            Return UtilDouble.NZ(Row("Lastschriften_Ist"))
        End Get
        Set(value As Double)
            Row("Lastschriften_Ist") = value : PropertyChanged("Lastschriften_Ist")
        End Set
    End Property
    Public Property Lastschriften_Soll As Double
        Get
            Return UtilDouble.NZ(Row("Lastschriften_Soll"))
        End Get
        Set(value As Double)
            Row("Lastschriften_Soll") = value : PropertyChanged("Lastschriften_Soll")
        End Set
    End Property
    Public Property Bücherschecks_Ist As Double
        Get
            Return UtilDouble.NZ(Row("Bücherschecks_Ist"))
        End Get
        Set(value As Double)
            Row("Bücherschecks_Ist") = value : PropertyChanged("Bücherschecks_Ist")
        End Set
    End Property
    Public Property Bücherschecks_Soll As Double
        Get
            Return UtilDouble.NZ(Row("Bücherschecks_Soll"))
        End Get
        Set(value As Double)
            Row("Bücherschecks_Soll") = value : PropertyChanged("Bücherschecks_Soll")
        End Set
    End Property
    Public Property Kreditkarten_Ist As Double
        Get
            Return UtilDouble.NZ(Row("Kreditkarten_Ist"))
        End Get
        Set(value As Double)
            Row("Kreditkarten_Ist") = value : PropertyChanged("Kreditkarten_Ist")
        End Set
    End Property
    Public Property Kreditkarten_Soll As Double
        Get
            Return UtilDouble.NZ(Row("Kreditkarten_Soll"))
        End Get
        Set(value As Double)
            Row("Kreditkarten_Soll") = value : PropertyChanged("Kreditkarten_Soll")
        End Set
    End Property
    Public Property Telecash_Ist As Double
        Get
            ' The Telecash, Kreditkarten, Lastschriften and Bücherschecks groups each map straight
            ' to their own columns, with no cross-checks between the groups.
            Return UtilDouble.NZ(Row("Telecash_Ist"))
        End Get
        Set(value As Double)
            Row("Telecash_Ist") = value : PropertyChanged("Telecash_Ist")
        End Set
    End Property
    Public Property Teleash_Soll As Double
        Get
            ' Reads the column named Teleash_Soll exactly as spelled. TeleCash_soll further down
            ' maps to a different column name, so the two are separate values.
            Return UtilDouble.NZ(Row("Teleash_Soll"))
        End Get
        Set(value As Double)
            Row("Teleash_Soll") = value : PropertyChanged("Teleash_Soll")
        End Set
    End Property
    Public Property Anfang As Double
        Get
            ' Anfang, Ist, Soll, Differenz, Abschöpfung and Vortrag are stored values only. The
            ' wrapper performs no balance arithmetic between them.
            Return UtilDouble.NZ(Row("Anfang"))
        End Get
        Set(value As Double)
            Row("Anfang") = value : PropertyChanged("Anfang")
        End Set
    End Property
    Public Property Ist As Double
        Get
            Return UtilDouble.NZ(Row("Ist"))
        End Get
        Set(value As Double)
            Row("Ist") = value : PropertyChanged("Ist")
        End Set
    End Property
    Public Property Soll As Double
        Get
            Return UtilDouble.NZ(Row("Soll"))
        End Get
        Set(value As Double)
            Row("Soll") = value : PropertyChanged("Soll")
        End Set
    End Property
    Public Property Differenz As Double
        Get
            ' Returned as stored; it is not recomputed from Ist and Soll when either changes.
            Return UtilDouble.NZ(Row("Differenz"))
        End Get
        Set(value As Double)
            Row("Differenz") = value : PropertyChanged("Differenz")
        End Set
    End Property
    Public Property Abschöpfung As Double
        Get
            Return UtilDouble.NZ(Row("Abschöpfung"))
        End Get
        Set(value As Double)
            Row("Abschöpfung") = value : PropertyChanged("Abschöpfung")
        End Set
    End Property
    Public Property Vortrag As Double
        Get
            Return UtilDouble.NZ(Row("Vortrag"))
        End Get
        Set(value As Double)
            Row("Vortrag") = value : PropertyChanged("Vortrag")
        End Set
    End Property
    Public Property Einzahlungen As Double
        Get
            Return UtilDouble.NZ(Row("Einzahlungen"))
        End Get
        Set(value As Double)
            Row("Einzahlungen") = value : PropertyChanged("Einzahlungen")
        End Set
    End Property
    Public Property Auszahlungen As Double
        Get
            Return UtilDouble.NZ(Row("Auszahlungen"))
        End Get
        Set(value As Double)
            Row("Auszahlungen") = value : PropertyChanged("Auszahlungen")
        End Set
    End Property
    Public Property Gutscheine As Double
        Get
            Return UtilDouble.NZ(Row("Gutscheine"))
        End Get
        Set(value As Double)
            Row("Gutscheine") = value : PropertyChanged("Gutscheine")
        End Set
    End Property
    Public Property Gutschriften As Double
        Get
            Return UtilDouble.NZ(Row("Gutschriften"))
        End Get
        Set(value As Double)
            Row("Gutschriften") = value : PropertyChanged("Gutschriften")
        End Set
    End Property
    Public Property Umsatz_Voll As Double
        Get
            ' The three Umsatz columns are kept apart by suffix, and no sum of them is offered
            ' here.
            Return UtilDouble.NZ(Row("Umsatz_Voll"))
        End Get
        Set(value As Double)
            Row("Umsatz_Voll") = value : PropertyChanged("Umsatz_Voll")
        End Set
    End Property
    Public Property Umsatz_Halb As Double
        Get
            Return UtilDouble.NZ(Row("Umsatz_Halb"))
        End Get
        Set(value As Double)
            Row("Umsatz_Halb") = value : PropertyChanged("Umsatz_Halb")
        End Set
    End Property
    Public Property Umsatz_Ohne As Double
        Get
            Return UtilDouble.NZ(Row("Umsatz_Ohne"))
        End Get
        Set(value As Double)
            Row("Umsatz_Ohne") = value : PropertyChanged("Umsatz_Ohne")
        End Set
    End Property
    Public Property BezahlteRechnungen As Double
        Get
            Return UtilDouble.NZ(Row("BezahlteRechnungen"))
        End Get
        Set(value As Double)
            Row("BezahlteRechnungen") = value : PropertyChanged("BezahlteRechnungen")
        End Set
    End Property
    Public Property AnzahlKunden As Double
        Get
            ' Typed Double even though it holds a count, so a binding receives a floating value
            ' for it.
            Return UtilDouble.NZ(Row("AnzahlKunden"))
        End Get
        Set(value As Double)
            Row("AnzahlKunden") = value : PropertyChanged("AnzahlKunden")
        End Set
    End Property
    Public Property LadenUmsatz As Double
        Get
            Return UtilDouble.NZ(Row("LadenUmsatz"))
        End Get
        Set(value As Double)
            Row("LadenUmsatz") = value : PropertyChanged("LadenUmsatz")
        End Set
    End Property
    Public Property BesorgungsUmsatz As Double
        Get
            Return UtilDouble.NZ(Row("BesorgungsUmsatz"))
        End Get
        Set(value As Double)
            Row("BesorgungsUmsatz") = value : PropertyChanged("BesorgungsUmsatz")
        End Set
    End Property
    Public Property Geändert As Integer
        Get
            ' Neither Geändert nor LetzteÄnderung is touched by any setter, by Speichern or by
            ' Löschen. They are saved only as the caller sets them.
            Return UtilInt.NZ(Row("Geändert"))
        End Get
        Set(value As Integer)
            Row("Geändert") = value : PropertyChanged("Geändert")
        End Set
    End Property
    Public Property LetzteÄnderung As Date
        Get
            ' Date columns are read through UtilDate.NZ. Setting one always stores the given Date,
            ' so these setters cannot turn the column back to null.
            Return UtilDate.NZ(Row("LetzteÄnderung"))
        End Get
        Set(value As Date)
            Row("LetzteÄnderung") = value : PropertyChanged("LetzteÄnderung")
        End Set
    End Property
    Public Property Bemerkung As String
        Get
            Return UtilString.NZ(Row("Bemerkung"))
        End Get
        Set(value As String)
            Row("Bemerkung") = value : PropertyChanged("Bemerkung")
        End Set
    End Property
    Public Property Zeitmarke As Object
        Get
            ' Returned without any NZ conversion, so a null column comes back as DBNull.Value and
            ' not as Nothing. Callers must test for that before casting.
            Return Row("Zeitmarke")
        End Get
        Set(value As Object)
            ' Stores any object the caller passes. The column's data type decides whether the
            ' assignment is accepted or throws.
            Row("Zeitmarke") = value : PropertyChanged("Zeitmarke")
        End Set
    End Property
    Public Property VonDatum As Date
        Get
            ' VonDatum and BisDatum are separate columns. Nothing here enforces that VonDatum is
            ' not after BisDatum.
            Return UtilDate.NZ(Row("VonDatum"))
        End Get
        Set(value As Date)
            Row("VonDatum") = value : PropertyChanged("VonDatum")
        End Set
    End Property
    Public Property BisDatum As Date
        Get
            Return UtilDate.NZ(Row("BisDatum"))
        End Get
        Set(value As Date)
            Row("BisDatum") = value : PropertyChanged("BisDatum")
        End Set
    End Property
    Public Property Kassierer As Integer
        Get
            ' Integer column read through UtilInt.NZ. It is not checked against any list of
            ' cashiers here.
            Return UtilInt.NZ(Row("Kassierer"))
        End Get
        Set(value As Integer)
            Row("Kassierer") = value : PropertyChanged("Kassierer")
        End Set
    End Property
    Public Property TeleCash_soll As Double
        Get
            ' Separate column from Teleash_Soll above. Setting this property leaves that one
            ' unchanged, and the reverse holds too.
            Return UtilDouble.NZ(Row("TeleCash_soll"))
        End Get
        Set(value As Double)
            Row("TeleCash_soll") = value : PropertyChanged("TeleCash_soll")
        End Set
    End Property
    Public Property Gebucht As Boolean
        Get
            ' Read through UtilBool.NZ. Setting it only changes the row in memory; no booking
            ' happens in this class.
            Return UtilBool.NZ(Row("Gebucht"))
        End Get
        Set(value As Boolean)
            Row("Gebucht") = value : PropertyChanged("Gebucht")
        End Set
    End Property
    Public Property Auszahlungen_Voll As Double
        Get
            ' The Auszahlungen_ suffix columns sit beside the Auszahlungen total. The class does
            ' not keep the total equal to their sum.
            Return UtilDouble.NZ(Row("Auszahlungen_Voll"))
        End Get
        Set(value As Double)
            Row("Auszahlungen_Voll") = value : PropertyChanged("Auszahlungen_Voll")
        End Set
    End Property
    Public Property Auszahlungen_Halb As Double
        Get
            Return UtilDouble.NZ(Row("Auszahlungen_Halb"))
        End Get
        Set(value As Double)
            Row("Auszahlungen_Halb") = value : PropertyChanged("Auszahlungen_Halb")
        End Set
    End Property
    Public Property Auszahlungen_Ohne As Double
        Get
            Return UtilDouble.NZ(Row("Auszahlungen_Ohne"))
        End Get
        Set(value As Double)
            Row("Auszahlungen_Ohne") = value : PropertyChanged("Auszahlungen_Ohne")
        End Set
    End Property
    Public Property Cent_1Anz As Integer
        Get
            ' Coin and note counts are stored per denomination. No cash total is computed from
            ' them here, so Bar must be set separately to match.
            Return UtilInt.NZ(Row("Cent_1Anz"))
        End Get
        Set(value As Integer)
            Row("Cent_1Anz") = value : PropertyChanged("Cent_1Anz")
        End Set
    End Property
    Public Property Cent_2Anz As Integer
        Get
            Return UtilInt.NZ(Row("Cent_2Anz"))
        End Get
        Set(value As Integer)
            Row("Cent_2Anz") = value : PropertyChanged("Cent_2Anz")
        End Set
    End Property
    Public Property Cent_5Anz As Integer
        Get
            Return UtilInt.NZ(Row("Cent_5Anz"))
        End Get
        Set(value As Integer)
            Row("Cent_5Anz") = value : PropertyChanged("Cent_5Anz")
        End Set
    End Property
    Public Property Cent_10Anz As Integer
        Get
            Return UtilInt.NZ(Row("Cent_10Anz"))
        End Get
        Set(value As Integer)
            Row("Cent_10Anz") = value : PropertyChanged("Cent_10Anz")
        End Set
    End Property
    Public Property Cent_20Anz As Integer
        Get
            Return UtilInt.NZ(Row("Cent_20Anz"))
        End Get
        Set(value As Integer)
            Row("Cent_20Anz") = value : PropertyChanged("Cent_20Anz")
        End Set
    End Property
    Public Property Cent_50Anz As Integer
        Get
            Return UtilInt.NZ(Row("Cent_50Anz"))
        End Get
        Set(value As Integer)
            Row("Cent_50Anz") = value : PropertyChanged("Cent_50Anz")
        End Set
    End Property
    Public Property Euro_1Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_1Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_1Anz") = value : PropertyChanged("Euro_1Anz")
        End Set
    End Property
    Public Property Euro_2Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_2Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_2Anz") = value : PropertyChanged("Euro_2Anz")
        End Set
    End Property
    Public Property Euro_5Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_5Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_5Anz") = value : PropertyChanged("Euro_5Anz")
        End Set
    End Property
    Public Property Euro_10Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_10Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_10Anz") = value : PropertyChanged("Euro_10Anz")
        End Set
    End Property
    Public Property Euro_20Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_20Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_20Anz") = value : PropertyChanged("Euro_20Anz")
        End Set
    End Property
    Public Property Euro_50Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_50Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_50Anz") = value : PropertyChanged("Euro_50Anz")
        End Set
    End Property
    Public Property Euro_100Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_100Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_100Anz") = value : PropertyChanged("Euro_100Anz")
        End Set
    End Property
    Public Property Euro_200Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_200Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_200Anz") = value : PropertyChanged("Euro_200Anz")
        End Set
    End Property
    Public Property Euro_500Anz As Integer
        Get
            Return UtilInt.NZ(Row("Euro_500Anz"))
        End Get
        Set(value As Integer)
            Row("Euro_500Anz") = value : PropertyChanged("Euro_500Anz")
        End Set
    End Property
    Public Property Cent_1Anz_Rolle As Integer
        Get
            ' Roll counts are separate columns next to the loose counts. No conversion between
            ' rolls and single coins happens here.
            Return UtilInt.NZ(Row("Cent_1Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Cent_1Anz_Rolle") = value : PropertyChanged("Cent_1Anz_Rolle")
        End Set
    End Property
    Public Property Cent_2Anz_Rolle As Integer
        Get
            Return UtilInt.NZ(Row("Cent_2Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Cent_2Anz_Rolle") = value : PropertyChanged("Cent_2Anz_Rolle")
        End Set
    End Property
    Public Property Cent_5Anz_Rolle As Integer
        Get
            Return UtilInt.NZ(Row("Cent_5Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Cent_5Anz_Rolle") = value : PropertyChanged("Cent_5Anz_Rolle")
        End Set
    End Property
    Public Property Cent_10Anz_Rolle As Integer
        Get
            Return UtilInt.NZ(Row("Cent_10Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Cent_10Anz_Rolle") = value : PropertyChanged("Cent_10Anz_Rolle")
        End Set
    End Property
    Public Property Cent_50Anz_Rolle As Integer
        Get
            Return UtilInt.NZ(Row("Cent_50Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Cent_50Anz_Rolle") = value : PropertyChanged("Cent_50Anz_Rolle")
        End Set
    End Property
    Public Property Euro_1Anz_Rolle As Integer
        Get
            Return UtilInt.NZ(Row("Euro_1Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Euro_1Anz_Rolle") = value : PropertyChanged("Euro_1Anz_Rolle")
        End Set
    End Property
    Public Property Euro_2Anz_Rolle As Integer
        Get
            Return UtilInt.NZ(Row("Euro_2Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Euro_2Anz_Rolle") = value : PropertyChanged("Euro_2Anz_Rolle")
        End Set
    End Property
    Public Property Lastschriften_Anz As Integer
        Get
            ' The per-payment-type counts are Integer and independent of the matching _Ist
            ' amounts.
            Return UtilInt.NZ(Row("Lastschriften_Anz"))
        End Get
        Set(value As Integer)
            Row("Lastschriften_Anz") = value : PropertyChanged("Lastschriften_Anz")
        End Set
    End Property
    Public Property Kreditkarten_Anz As Integer
        Get
            Return UtilInt.NZ(Row("Kreditkarten_Anz"))
        End Get
        Set(value As Integer)
            Row("Kreditkarten_Anz") = value : PropertyChanged("Kreditkarten_Anz")
        End Set
    End Property
    Public Property Telecash_Anz As Integer
        Get
            Return UtilInt.NZ(Row("Telecash_Anz"))
        End Get
        Set(value As Integer)
            Row("Telecash_Anz") = value : PropertyChanged("Telecash_Anz")
        End Set
    End Property
    Public Property Bücherschecks_Anz As Integer
        Get
            Return UtilInt.NZ(Row("Bücherschecks_Anz"))
        End Get
        Set(value As Integer)
            Row("Bücherschecks_Anz") = value : PropertyChanged("Bücherschecks_Anz")
        End Set
    End Property
    Public Property BelegDatum As Date
        Get
            ' Stored exactly like the other dates. It is not compared with VonDatum or BisDatum.
            Return UtilDate.NZ(Row("BelegDatum"))
        End Get
        Set(value As Date)
            Row("BelegDatum") = value : PropertyChanged("BelegDatum")
        End Set
    End Property
    Public Property Cent_20Anz_Rolle As Integer
        Get
            ' Cent_20Anz_Rolle is declared after the other roll columns, but that order has no
            ' effect, because every property looks up its column by name.
            Return UtilInt.NZ(Row("Cent_20Anz_Rolle"))
        End Get
        Set(value As Integer)
            Row("Cent_20Anz_Rolle") = value : PropertyChanged("Cent_20Anz_Rolle")
        End Set
    End Property
    Public Property PruefProtokoll As String
        Get
            ' Holds free text of any length the column allows; it is read through UtilString.NZ
            ' like the other strings.
            Return UtilString.NZ(Row("PruefProtokoll"))
        End Get
        Set(value As String)
            Row("PruefProtokoll") = value : PropertyChanged("PruefProtokoll")
        End Set
    End Property
    Public Property Telecash_Voll As Double
        Get
            ' The Telecash, Kredit and Bar breakdown columns (Voll, Halb, Null, Gutschriften,
            ' Gutscheine, Rechnungen) are plain stored amounts. Nothing checks them against the
            ' matching _Ist totals.
            Return UtilDouble.NZ(Row("Telecash_Voll"))
        End Get
        Set(value As Double)
            Row("Telecash_Voll") = value : PropertyChanged("Telecash_Voll")
        End Set
    End Property
    Public Property Telecash_Halb As Double
        Get
            Return UtilDouble.NZ(Row("Telecash_Halb"))
        End Get
        Set(value As Double)
            Row("Telecash_Halb") = value : PropertyChanged("Telecash_Halb")
        End Set
    End Property
    Public Property Telecash_Null As Double
        Get
            Return UtilDouble.NZ(Row("Telecash_Null"))
        End Get
        Set(value As Double)
            Row("Telecash_Null") = value : PropertyChanged("Telecash_Null")
        End Set
    End Property
    Public Property Kredit_Voll As Double
        Get
            Return UtilDouble.NZ(Row("Kredit_Voll"))
        End Get
        Set(value As Double)
            Row("Kredit_Voll") = value : PropertyChanged("Kredit_Voll")
        End Set
    End Property
    Public Property Kredit_Halb As Double
        Get
            Return UtilDouble.NZ(Row("Kredit_Halb"))
        End Get
        Set(value As Double)
            Row("Kredit_Halb") = value : PropertyChanged("Kredit_Halb")
        End Set
    End Property
    Public Property Kredit_Null As Double
        Get
            Return UtilDouble.NZ(Row("Kredit_Null"))
        End Get
        Set(value As Double)
            Row("Kredit_Null") = value : PropertyChanged("Kredit_Null")
        End Set
    End Property
    Public Property Bar_Gutschriften As Double
        Get
            Return UtilDouble.NZ(Row("Bar_Gutschriften"))
        End Get
        Set(value As Double)
            Row("Bar_Gutschriften") = value : PropertyChanged("Bar_Gutschriften")
        End Set
    End Property
    Public Property Bar_Gutscheine As Double
        Get
            Return UtilDouble.NZ(Row("Bar_Gutscheine"))
        End Get
        Set(value As Double)
            Row("Bar_Gutscheine") = value : PropertyChanged("Bar_Gutscheine")
        End Set
    End Property
    Public Property Bar_Null As Double
        Get
            Return UtilDouble.NZ(Row("Bar_Null"))
        End Get
        Set(value As Double)
            Row("Bar_Null") = value : PropertyChanged("Bar_Null")
        End Set
    End Property
    Public Property Bar_Rechnungen As Double
        Get
            Return UtilDouble.NZ(Row("Bar_Rechnungen"))
        End Get
        Set(value As Double)
            Row("Bar_Rechnungen") = value : PropertyChanged("Bar_Rechnungen")
        End Set
    End Property
    Public Property Bar_Halb As Double
        Get
            Return UtilDouble.NZ(Row("Bar_Halb"))
        End Get
        Set(value As Double)
            Row("Bar_Halb") = value : PropertyChanged("Bar_Halb")
        End Set
    End Property
    Public Property Bar_Voll As Double
        Get
            Return UtilDouble.NZ(Row("Bar_Voll"))
        End Get
        Set(value As Double)
            Row("Bar_Voll") = value : PropertyChanged("Bar_Voll")
        End Set
    End Property
    Public Property Kredit_Gutschriften As Double
        Get
            Return UtilDouble.NZ(Row("Kredit_Gutschriften"))
        End Get
        Set(value As Double)
            Row("Kredit_Gutschriften") = value : PropertyChanged("Kredit_Gutschriften")
        End Set
    End Property
    Public Property Kredit_Gutscheine As Double
        Get
            Return UtilDouble.NZ(Row("Kredit_Gutscheine"))
        End Get
        Set(value As Double)
            Row("Kredit_Gutscheine") = value : PropertyChanged("Kredit_Gutscheine")
        End Set
    End Property
    Public Property Kredit_Rechnungen As Double
        Get
            Return UtilDouble.NZ(Row("Kredit_Rechnungen"))
        End Get
        Set(value As Double)
            Row("Kredit_Rechnungen") = value : PropertyChanged("Kredit_Rechnungen")
        End Set
    End Property
    Public Property Telecash_Gutschriften As Double
        Get
            Return UtilDouble.NZ(Row("Telecash_Gutschriften"))
        End Get
        Set(value As Double)
            Row("Telecash_Gutschriften") = value : PropertyChanged("Telecash_Gutschriften")
        End Set
    End Property
    Public Property Telecash_Gutscheine As Double
        Get
            Return UtilDouble.NZ(Row("Telecash_Gutscheine"))
        End Get
        Set(value As Double)
            Row("Telecash_Gutscheine") = value : PropertyChanged("Telecash_Gutscheine")
        End Set
    End Property
    Public Property Telecash_Rechnungen As Double
        Get
            Return UtilDouble.NZ(Row("Telecash_Rechnungen"))
        End Get
        Set(value As Double)
            Row("Telecash_Rechnungen") = value : PropertyChanged("Telecash_Rechnungen")
        End Set
    End Property
    Public Property Maestro_Gutschriften As Double
        Get
            Return UtilDouble.NZ(Row("Maestro_Gutschriften"))
        End Get
        Set(value As Double)
            Row("Maestro_Gutschriften") = value : PropertyChanged("Maestro_Gutschriften")
        End Set
    End Property
    Public Property Maestro_Gutscheine As Double
        Get
            Return UtilDouble.NZ(Row("Maestro_Gutscheine"))
        End Get
        Set(value As Double)
            Row("Maestro_Gutscheine") = value : PropertyChanged("Maestro_Gutscheine")
        End Set
    End Property
    Public Property Maestro_Rechnungen As Double
        Get
            Return UtilDouble.NZ(Row("Maestro_Rechnungen"))
        End Get
        Set(value As Double)
            Row("Maestro_Rechnungen") = value : PropertyChanged("Maestro_Rechnungen")
        End Set
    End Property
    Public Property Maestro_Null As Double
        Get
            ' The Maestro group repeats the same breakdown as Telecash and Kredit, in columns of
            ' its own.
            Return UtilDouble.NZ(Row("Maestro_Null"))
        End Get
        Set(value As Double)
            Row("Maestro_Null") = value : PropertyChanged("Maestro_Null")
        End Set
    End Property
    Public Property Maestro_Halb As Double
        Get
            Return UtilDouble.NZ(Row("Maestro_Halb"))
        End Get
        Set(value As Double)
            Row("Maestro_Halb") = value : PropertyChanged("Maestro_Halb")
        End Set
    End Property
    Public Property Maestro_Voll As Double
        Get
            Return UtilDouble.NZ(Row("Maestro_Voll"))
        End Get
        Set(value As Double)
            Row("Maestro_Voll") = value : PropertyChanged("Maestro_Voll")
        End Set
    End Property
    Public Property Maestro_Anz As Double
        Get
            ' Typed Double, unlike the Integer _Anz properties above, so bound controls receive a
            ' floating value for this count.
            Return UtilDouble.NZ(Row("Maestro_Anz"))
        End Get
        Set(value As Double)
            Row("Maestro_Anz") = value : PropertyChanged("Maestro_Anz")
        End Set
    End Property
    Public Property Maestro_Soll As Double
        Get
            Return UtilDouble.NZ(Row("Maestro_Soll"))
        End Get
        Set(value As Double)
            Row("Maestro_Soll") = value : PropertyChanged("Maestro_Soll")
        End Set
    End Property
    Public Property Maestro_Ist As Double
        Get
            Return UtilDouble.NZ(Row("Maestro_Ist"))
        End Get
        Set(value As Double)
            Row("Maestro_Ist") = value : PropertyChanged("Maestro_Ist")
        End Set
    End Property
    Public Property RabattBetrag_Voll As Double
        Get
            ' The three RabattBetrag columns follow the same Voll, Halb and Ohne split as Umsatz,
            ' and are stored without any calculation.
            Return UtilDouble.NZ(Row("RabattBetrag_Voll"))
        End Get
        Set(value As Double)
            Row("RabattBetrag_Voll") = value : PropertyChanged("RabattBetrag_Voll")
        End Set
    End Property
    Public Property RabattBetrag_Halb As Double
        Get
            Return UtilDouble.NZ(Row("RabattBetrag_Halb"))
        End Get
        Set(value As Double)
            Row("RabattBetrag_Halb") = value : PropertyChanged("RabattBetrag_Halb")
        End Set
    End Property
    Public Property RabattBetrag_Ohne As Double
        Get
            Return UtilDouble.NZ(Row("RabattBetrag_Ohne"))
        End Get
        Set(value As Double)
            Row("RabattBetrag_Ohne") = value : PropertyChanged("RabattBetrag_Ohne")
        End Set
    End Property
    ''' <summary>The id of the TSE's TAR export started at this closing ("" without one).</summary>
    Public Property TarExportID As String
        Get
            Return UtilString.NZ(Row("TarExportID"))
        End Get
        Set(value As String)
            Row("TarExportID") = value : PropertyChanged("TarExportID")
        End Set
    End Property

    ''' <summary>
    ''' Marks the row Deleted and sends that deletion to the database at once, then raises "Row" so
    ''' bindings re-read. After this the row has no current values, so reading or writing any column
    ''' property throws. A handler for this event must not read the column properties.
    ''' </summary>
    Public Sub Löschen()
        ' Delete alone changes only the in-memory state. The next line is what removes the record
        ' from the database.
        Row.Delete()
        ' Update with this one row sends only its pending change, which for a Deleted row is a
        ' delete. If it fails, the exception reaches the caller and the PropertyChanged call below
        ' is skipped.
        objTableAdapter.Update(Row)
        ' Raised only after a successful delete, so bindings learn of the removal only once the
        ' database step has passed.
        PropertyChanged("Row")
    End Sub

    ''' <summary>
    ''' Sends the row's pending change through the adapter: an insert for a new row, an update for a
    ''' modified one. An Unchanged row sends nothing. On success the row is accepted and becomes
    ''' Unchanged, so a second call without edits writes nothing.
    ''' </summary>
    Public Sub Speichern()
        objTableAdapter.Update(Row)
    End Sub

    ''' <summary>
    ''' Set once in the constructor and used only by Speichern and Löschen. It is not exposed, so a
    ''' wrapper cannot be pointed at another adapter after it is built.
    ''' </summary>
    Private ReadOnly objTableAdapter As Kasse_AbschlussDatenTableAdapters.Kasse_AbschlussDatenTableAdapter

    ''' <summary>
    ''' Neither argument is checked. A Nothing row fails on the first property access, and a Nothing
    ''' adapter fails only when Speichern or Löschen is called.
    ''' </summary>
    Public Sub New(R As Kasse_AbschlussDaten.Kasse_AbschlussDatenRow, objTableAdapter As Kasse_AbschlussDatenTableAdapters.Kasse_AbschlussDatenTableAdapter)
        ' Goes through the Row setter, which raises PropertyChanged. No handler can be attached
        ' yet, and RaiseEvent with no handlers does nothing.
        Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub

    ''' <summary>
    ''' The event is private but still fulfils INotifyPropertyChanged, so bindings subscribe through
    ''' the interface. Code holding the class type cannot attach handlers by this event's name.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public, so outside code can announce a change for any name, for example after writing to Row
    ''' directly. The name is not checked against the existing properties.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        ' The sender is this wrapper, not the row, so handlers must read values back through these
        ' properties.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class
