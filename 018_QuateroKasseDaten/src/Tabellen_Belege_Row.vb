' Wraps rows of the KassenBelege receipt table in bindable objects that raise
' INotifyPropertyChanged whenever a property is written. clsDaten_Belege_Row_Definition holds the
' typed row and maps each column to a property. Getters pass values through the NZ helpers with a
' type default, and setters write back into that same row, so edits go straight into the
' DataTable. Subclasses add database lookups of Matchcode and BestellNr from KassenVorgänge, a
' Markiert flag that calls back into a summing object, and saving or deleting through a table
' adapter. clsDaten_Belege_DB2_Addieren_Row stands apart: it reads an untyped DataRow by column
' name and uses the same Markiert mechanism.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' Receipt view with two values that are not stored in the receipt row itself; both are looked up
''' in the KassenVorgänge table for the same KassenNr and BelegNr.
''' </summary>
Public Class clsDaten_Belege_Geparkt_Row
    Inherits clsDaten_Belege_Row_Definition

    Public ReadOnly Property Matchcode() As String
        Get
            ' DMax returns the largest MatchCode among matching KassenVorgänge rows; for KassenNr
            ' 3 and BelegNr 1042 the criteria string is "KassenNr=3 AND BelegNr=1042". Each read
            ' calls DMax again, so nothing is cached between reads.
            Return UtilString.NZ(Vorgabewerte.SqlConnector.DMax("MatchCode", "KassenVorgänge",
                                 "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr))
        End Get
    End Property

    Public ReadOnly Property BestellNr() As String
        Get
            ' Same lookup as Matchcode but for BestellNr; each column's maximum is taken
            ' separately, so the two values can come from different KassenVorgänge rows.
            Return UtilString.NZ(Vorgabewerte.SqlConnector.DMax("BestellNr", "KassenVorgänge",
                                 "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr))
        End Get
    End Property

    ''' <summary>
    ''' The base constructor already sets Row; assigning the same R again raises a second Row
    ''' notification.
    ''' </summary>
    Public Sub New(R As KassenBelege.KassenBelegeRow)
        MyBase.New(R)
        Row = R
    End Sub

    ''' <summary>
    ''' Leaves Row as Nothing, so every property that reads Row (including Matchcode through
    ''' KassenNr) throws until Row is assigned.
    ''' </summary>
    Sub New()
        Me.New(Nothing)
    End Sub
End Class

''' <summary>
''' Receipt row for a selection list, where changing Markiert calls back into the
''' clsDaten_Belege_Addieren_Für_Anzeige object passed to the constructor.
''' </summary>
Public Class clsDaten_Belege_Addieren_Row
    Inherits clsDaten_Belege_Geparkt_Row

    Private Property m_Markiert As Boolean
    ''' <summary>
    ''' The setter's order matters: the field is updated first, so anything BelegAddieren reads from
    ''' this row already sees the new value, and the notification goes out before that call. Setting
    ''' the same value again still calls BelegAddieren. With objAddieren Nothing, as after the
    ''' parameterless constructor, the call throws after the flag has already changed.
    ''' </summary>
    Property Markiert() As Boolean
        Get
            Return m_Markiert
        End Get
        Set(value As Boolean)
            m_Markiert = value
            PropertyChanged("Markiert")
            objAddieren.BelegAddieren()
        End Set
    End Property

    ''' <summary>
    ''' Set only by the constructor; Markiert depends on it being present.
    ''' </summary>
    Private Property objAddieren As clsDaten_Belege_Addieren_Für_Anzeige

    Sub New(R As KassenBelege.KassenBelegeRow, objAdd As clsDaten_Belege_Addieren_Für_Anzeige)
        MyBase.New(R)
        Row = R
        objAddieren = objAdd
    End Sub

    Sub New()
        Me.New(Nothing, Nothing)
    End Sub
End Class

''' <summary>
''' Same Markiert mechanism as clsDaten_Belege_Addieren_Row, but for an untyped DataRow whose
''' columns are read by name. For that reason it doesn't inherit the typed definition and implements
''' INotifyPropertyChanged itself. Values are only read here; nothing is written back.
''' </summary>
Public Class clsDaten_Belege_DB2_Addieren_Row
    Implements INotifyPropertyChanged

    Private m_Row As DataRow
    Property Row As DataRow
        Get
            Return m_Row
        End Get
        Set(value As DataRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    ReadOnly Property KassenNr As Integer
        Get
            ' The DataRow indexer throws ArgumentException if the row's table has no column of
            ' that name; the same holds for each named column below.
            Return UtilInt.NZ(Row("KassenNr"), 0)
        End Get

    End Property
    ReadOnly Property BelegNr As Integer
        Get
            Return UtilInt.NZ(Row("BelegNr"), 0)
        End Get
    End Property

    ReadOnly Property Matchcode() As String
        Get
            ' Uses the same KassenVorgänge criteria as the typed rows, built from this row's
            ' KassenNr and BelegNr.
            Return UtilString.NZ(Vorgabewerte.SqlConnector.DMax("MatchCode", "KassenVorgänge",
                                 "KassenNr=" & KassenNr & " AND BelegNr=" & BelegNr))
        End Get
    End Property

    ReadOnly Property ZahlungsBetrag As Double
        Get
            Return UtilDouble.NZ(Row("ZahlungsBetrag"), 0)
        End Get
    End Property

    ReadOnly Property ZahlungsZeit As Date
        Get
            Return UtilDate.NZ(Row("ZahlungsZeit"), CDate("01.01.1900"))
        End Get
    End Property

    Private Property m_Markiert As Boolean
    ''' <summary>
    ''' Same order as in clsDaten_Belege_Addieren_Row: field, then notification, then the
    ''' BelegAddieren callback, which needs objAddieren from the constructor.
    ''' </summary>
    Property Markiert() As Boolean
        Get
            Return m_Markiert
        End Get
        Set(value As Boolean)
            m_Markiert = value
            PropertyChanged("Markiert")
            objAddieren.BelegAddieren()
        End Set
    End Property

    Private Property objAddieren As clsDaten_Belege_Addieren_Für_Anzeige



    ''' <summary>
    ''' No base constructor here; the Row notification raised by this assignment reaches no handler,
    ''' since none can be attached yet.
    ''' </summary>
    Sub New(R As DataRow, objAdd As clsDaten_Belege_Addieren_Für_Anzeige)
        Row = R
        objAddieren = objAdd
    End Sub

    Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Public, so callers can announce a change under any name; it raises the private event that
    ''' implements INotifyPropertyChanged.PropertyChanged.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class

''' <summary>
''' Base of the typed receipt wrappers. Every property reads from and writes into Row directly, so
''' changes land in the DataTable at once. They reach the database only when a table adapter updates
''' the row, as clsDaten_Belege_Row.Speichern does.
''' </summary>
Public Class clsDaten_Belege_Row_Definition
    Implements INotifyPropertyChanged

    Private m_Row As KassenBelege.KassenBelegeRow
    ''' <summary>
    ''' Replacing Row switches all properties to the new row at once, but only a Row notification is
    ''' raised, not one per property.
    ''' </summary>
    Property Row As KassenBelege.KassenBelegeRow
        Get
            Return m_Row
        End Get
        Set(value As KassenBelege.KassenBelegeRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    Property KassenNr As Integer
        Get
            ' Getters pass the column value through the matching NZ helper with a type default: 0
            ' for numbers, False for flags, an empty string for text and 01.01.1900 for dates.
            Return UtilInt.NZ(Row.KassenNr, 0)
        End Get
        Set(value As Integer)
            ' Most setters wrap the incoming value in NZ with the same default; Bemerkung,
            ' RechnungNr, AdrGruppe and both ZahlungsArt setters assign the value unchanged.
            Row.KassenNr = UtilInt.NZ(value, 0)
            PropertyChanged("KassenNr")
        End Set
    End Property

    Property BelegNr As Integer
        Get
            Return UtilInt.NZ(Row.BelegNr, 0)
        End Get
        Set(value As Integer)
            Row.BelegNr = UtilInt.NZ(value, 0)
            PropertyChanged("BelegNr")
        End Set
    End Property

    Property KassiererNummer As Integer
        Get
            Return UtilInt.NZ(Row.KassiererNummer, 0)
        End Get
        Set(value As Integer)
            Row.KassiererNummer = UtilInt.NZ(value, 0)
            PropertyChanged("KassiererNummer")
        End Set
    End Property

    Property Bemerkung As String
        Get
            Return UtilString.NZ(Row.Bemerkung, "")
        End Get
        Set(value As String)
            Row.Bemerkung = value
            PropertyChanged("Bemerkung")
        End Set
    End Property

    Property RechnungNr As String
        Get
            Return UtilString.NZ(Row.RechnungNr, "")
        End Get
        Set(value As String)
            Row.RechnungNr = value
            PropertyChanged("RechnungNr")
        End Set
    End Property

    Property AdrGruppe As Short
        Get
            Return UtilInt.NZ(Row.AdrGruppe, 0)
        End Get
        Set(value As Short)
            Row.AdrGruppe = value
            PropertyChanged("AdrGruppe")
        End Set
    End Property

    Property AdrNummer As Integer
        Get
            Return UtilInt.NZ(Row.AdrNummer, 0)
        End Get
        Set(value As Integer)
            Row.AdrNummer = UtilInt.NZ(value, 0)
            PropertyChanged("AdrNummer")
        End Set
    End Property

    Property Kundensuchname As String
        Get
            Return UtilString.NZ(Row.Kundensuchname, "")
        End Get
        Set(value As String)
            Row.Kundensuchname = UtilString.NZ(value, "")
            PropertyChanged("Kundensuchname")
        End Set
    End Property

    Property ZahlungsZeit As Date
        Get
            Return UtilDate.NZ(Row.ZahlungsZeit, CDate("01.01.1900"))
        End Get
        Set(value As Date)
            Row.ZahlungsZeit = UtilDate.NZ(value, CDate("01.01.1900"))
            PropertyChanged("ZahlungsZeit")
        End Set
    End Property

    Property Datum As Date
        Get
            Return UtilDate.NZ(Row.Datum, CDate("01.01.1900"))
        End Get
        Set(value As Date)
            Row.Datum = UtilDate.NZ(value, CDate("01.01.1900"))
            PropertyChanged("Datum")
        End Set
    End Property

    Property Geparkt As Boolean
        Get
            Return UtilBool.NZ(Row.Geparkt, False)
        End Get
        Set(value As Boolean)
            Row.Geparkt = UtilBool.NZ(value, False)
            PropertyChanged("Geparkt")
        End Set
    End Property

    Property Storniert As Boolean
        Get
            Return UtilBool.NZ(Row.Storniert, False)
        End Get
        Set(value As Boolean)
            Row.Storniert = UtilBool.NZ(value, False)
            PropertyChanged("Storniert")
        End Set
    End Property

    Property Storno As Boolean
        Get
            Return UtilBool.NZ(Row.Storno, False)
        End Get
        Set(value As Boolean)
            Row.Storno = UtilBool.NZ(value, False)
            PropertyChanged("Storno")
        End Set
    End Property

    Property RechnungsNummer As String
        Get
            Return UtilString.NZ(Row.RechnungsNummer, "")
        End Get
        Set(value As String)
            Row.RechnungsNummer = UtilString.NZ(value, "")
            PropertyChanged("RechnungsNummer")
        End Set
    End Property

    Property RechnungsBetrag As Double
        Get
            Return UtilDouble.NZ(Row.RechnungsBetrag, 0)
        End Get
        Set(value As Double)
            Row.RechnungsBetrag = UtilDouble.NZ(value, 0)
            PropertyChanged("RechnungsBetrag")
        End Set
    End Property

    Property Gegenkonto As String
        Get
            Return UtilString.NZ(Row.Gegenkonto, "")
        End Get
        Set(value As String)
            Row.Gegenkonto = UtilString.NZ(value, "")
            PropertyChanged("Gegenkonto")
        End Set
    End Property

    Property Nachlass_Proz As Double
        Get
            Return UtilDouble.NZ(Row.Nachlass_Proz, 0)
        End Get
        Set(value As Double)
            Row.Nachlass_Proz = UtilDouble.NZ(value, 0)
            PropertyChanged("Nachlass_Proz")
        End Set
    End Property

    ''' <summary>
    ''' Nachlass_Proz and Nachlass_DM are separate columns; setting one doesn't update the other.
    ''' </summary>
    Property Nachlass_DM As Double
        Get
            Return UtilDouble.NZ(Row.Nachlass_DM, 0)
        End Get
        Set(value As Double)
            Row.Nachlass_DM = UtilDouble.NZ(value, 0)
            PropertyChanged("Nachlass_DM")
        End Set
    End Property

    Property StornoBemerkung As String
        Get
            Return UtilString.NZ(Row.StornoBemerkung, "")
        End Get
        Set(value As String)
            Row.StornoBemerkung = UtilString.NZ(value, "")
            PropertyChanged("StornoBemerkung")
        End Set
    End Property

    Property WurdeEingezogen As Boolean
        Get
            Return UtilBool.NZ(Row.WurdeEingezogen, False)
        End Get
        Set(value As Boolean)
            Row.WurdeEingezogen = UtilBool.NZ(value, False)
            PropertyChanged("WurdeEingezogen")
        End Set
    End Property

    Property Initialien As String
        Get
            Return UtilString.NZ(Row.Initialien, "")
        End Get
        Set(value As String)
            Row.Initialien = UtilString.NZ(value, "")
            PropertyChanged("Initialien")
        End Set
    End Property

    Property LetzterAbgleich As Date
        Get
            Return UtilDate.NZ(Row.LetzterAbgleich, CDate("01.01.1900"))
        End Get
        Set(value As Date)
            Row.LetzterAbgleich = UtilDate.NZ(value, CDate("01.01.1900"))
            PropertyChanged("LetzterAbgleich")
        End Set
    End Property

    Property Gebucht As Boolean
        Get
            Return UtilBool.NZ(Row.Gebucht, False)
        End Get
        Set(value As Boolean)
            Row.Gebucht = UtilBool.NZ(value, False)
            PropertyChanged("Gebucht")
        End Set
    End Property

    Property BuchungsDatum As Date
        Get
            Return UtilDate.NZ(Row.BuchungsDatum, CDate("01.01.1900"))
        End Get
        Set(value As Date)
            Row.BuchungsDatum = UtilDate.NZ(value, CDate("01.01.1900"))
            PropertyChanged("BuchungsDatum")
        End Set
    End Property

    Property ZahlungsBetrag As Double
        Get
            Return UtilDouble.NZ(Row.ZahlungsBetrag, 0)
        End Get
        Set(value As Double)
            Row.ZahlungsBetrag = UtilDouble.NZ(value, 0)
            PropertyChanged("ZahlungsBetrag")
        End Set
    End Property

    Property ÜbergabeBetrag As Double
        Get
            Return UtilDouble.NZ(Row.ÜbergabeBetrag, 0)
        End Get
        Set(value As Double)
            Row.ÜbergabeBetrag = UtilDouble.NZ(value, 0)
            PropertyChanged("ÜbergabeBetrag")
        End Set
    End Property

    Property ÜbergabeBetrag2 As Double
        Get
            Return UtilDouble.NZ(Row.ÜbergabeBetrag2, 0)
        End Get
        Set(value As Double)
            Row.ÜbergabeBetrag2 = UtilDouble.NZ(value, 0)
            PropertyChanged("ÜbergabeBetrag2")
        End Set
    End Property

    Property RückgabeBetrag As Double
        Get
            Return UtilDouble.NZ(Row.RückgabeBetrag, 0)
        End Get
        Set(value As Double)
            Row.RückgabeBetrag = UtilDouble.NZ(value, 0)
            PropertyChanged("RückgabeBetrag")
        End Set
    End Property

    Property Skonto As Double
        Get
            Return UtilDouble.NZ(Row.Skonto, 0)
        End Get
        Set(value As Double)
            Row.Skonto = UtilDouble.NZ(value, 0)
            PropertyChanged("Skonto")
        End Set
    End Property

    Property ZahlungsArt As Short
        Get
            Return UtilInt.NZ(Row.ZahlungsArt, 0)
        End Get
        Set(value As Short)
            Row.ZahlungsArt = value
            PropertyChanged("ZahlungsArt")
        End Set
    End Property

    Property ZahlungsArt2 As Short
        Get
            Return UtilInt.NZ(Row.ZahlungsArt2, 0)
        End Get
        Set(value As Short)
            Row.ZahlungsArt2 = value
            PropertyChanged("ZahlungsArt2")
        End Set
    End Property

    Property BelegArt As Short
        Get
            Return UtilInt.NZ(Row.BelegArt, 0)
        End Get
        Set(value As Short)
            Row.BelegArt = UtilInt.NZ(value, 0)
            PropertyChanged("BelegArt")
        End Set
    End Property

    Property Konto_Inhaber As String
        Get
            Return UtilString.NZ(Row.Konto_Inhaber, "")
        End Get
        Set(value As String)
            Row.Konto_Inhaber = UtilString.NZ(value, "")
            PropertyChanged("Konto_Inhaber")
        End Set
    End Property

    Property Gesellschaft As String
        Get
            Return UtilString.NZ(Row.Gesellschaft, "")
        End Get
        Set(value As String)
            Row.Gesellschaft = UtilString.NZ(value, "")
            PropertyChanged("Gesellschaft")
        End Set
    End Property

    Property IBAN As String
        Get
            Return UtilString.NZ(Row.IBAN, "")
        End Get
        Set(value As String)
            Row.IBAN = UtilString.NZ(value, "")
            PropertyChanged("IBAN")
        End Set
    End Property

    Property BIC As String
        Get
            Return UtilString.NZ(Row.BIC, "")
        End Get
        Set(value As String)
            Row.BIC = UtilString.NZ(value, "")
            PropertyChanged("BIC")
        End Set
    End Property

    Property AbschlussGebucht As Boolean
        Get
            Return UtilBool.NZ(Row.AbschlussGebucht, False)
        End Get
        Set(value As Boolean)
            ' Unlike the other setters, this one raises no PropertyChanged, so bound controls are
            ' not told when AbschlussGebucht is written.
            Row.AbschlussGebucht = UtilBool.NZ(value, False)
        End Set
    End Property

    Property Beleg_VorgangsArt As String
        Get
            Return UtilString.NZ(Row.Beleg_VorgangsArt, "")
        End Get
        Set(value As String)
            Row.Beleg_VorgangsArt = UtilString.NZ(value, "")
            PropertyChanged("Beleg_VorgangsArt")
        End Set
    End Property

    Property DSGVO_Daten As String
        Get
            ' Returns the column without an NZ default, unlike the other text properties; the
            ' setter uses the single-argument NZ.
            Return Row.DSGVO_Daten
        End Get
        Set(value As String)
            Row.DSGVO_Daten = UtilString.NZ(value)
            PropertyChanged("DSGVO_Daten")
        End Set
    End Property
    ''' <summary>
    ''' Private event; the public PropertyChanged method is the only code here that raises it, and
    ''' subclasses use that method too.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

    ''' <summary>
    ''' The only constructor takes a row, so subclasses must call MyBase.New(R); passing Nothing is
    ''' accepted but leaves every property unusable.
    ''' </summary>
    Sub New(R As KassenBelege.KassenBelegeRow)
        Row = R
    End Sub

End Class
#Disable Warning BC42353
''' <summary>
''' Receipt wrapper that can persist itself through the table adapter it keeps for this row.
''' </summary>
Public Class clsDaten_Belege_Row
    Inherits clsDaten_Belege_Row_Definition
    ''' <summary>
    ''' Guard against re-entrant saves; True only while Update runs inside Speichern.
    ''' </summary>
    Private BeimSpeichern As Boolean = False
    Private objBelegeTableAdapter As KassenBelegeTableAdapters.KassenBelegeTableAdapter

    Public Sub Löschen()
        ' Delete must come before Update: it marks the row Deleted, and the adapter turns that
        ' state into a DELETE. After a successful Update the row has no readable data, so this
        ' object's properties throw when read. The Row notification tells listeners even though
        ' the reference is unchanged.
        Row.Delete()
        objBelegeTableAdapter.Update(Row)
        PropertyChanged("Row")
    End Sub

    Public Sub Speichern()
        ' A call that reenters Speichern while Update is running returns without doing anything.
        ' If Update throws, the flag is never reset, and every later Speichern call on this
        ' instance does nothing.
        If BeimSpeichern = False Then
            BeimSpeichern = True
            ' Update sends only the row's pending change, chosen by its RowState; an Unchanged row
            ' produces no command.
            objBelegeTableAdapter.Update(Row)
            BeimSpeichern = False
        End If
    End Sub

    ''' <summary>
    ''' Speichern and Löschen need the adapter; the parameterless constructor leaves both the row
    ''' and the adapter Nothing.
    ''' </summary>
    Sub New(R As KassenBelege.KassenBelegeRow,
            objBelegeTableAdapter As KassenBelegeTableAdapters.KassenBelegeTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objBelegeTableAdapter = objBelegeTableAdapter
    End Sub

    Sub New()
        Me.New(Nothing, Nothing)
    End Sub
End Class
#Enable Warning BC42353
