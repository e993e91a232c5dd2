' Presents one stored receipt line as bindable properties. Each property reads its column from the
' wrapped KassenVorgängeRow by name and passes the value through the matching UtilString, UtilInt,
' UtilDouble, UtilDate or UtilBool NZ helper. Each setter writes the column back and raises
' PropertyChanged under the property's own name. Nothing reaches the database until Speichern or
' Löschen hands the row to the table adapter given at construction. Positionen, AdrNummer and
' BundleAnzahl live only in this object, not in the row, and setting them raises no notification.
' A row must be set before any column property is touched, because every accessor goes through
' Row.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' Wraps one line (KassenVorgängeRow) of a receipt for binding: the fields are read from and
''' written to that row; Speichern and Löschen write it through the adapter it was made with.
''' </summary>
Public Class clsDaten_Vorgänge_Row
    Implements INotifyPropertyChanged

    ''' <summary>The kind of a line as the sale screens test it (KassenVorgänge.VorgangsArt).</summary>
    Public Enum eVorgangsart
        ''' <summary>
        ''' VorgangsArt parses its text column before this value is compared, so a stored "1" reads
        ''' as Verkauf.
        ''' </summary>
        Verkauf = 1
    End Enum

    ''' <summary>
    ''' Backing field of Row, which this class sets only through the Row property, so every change
    ''' of row also notifies bindings.
    ''' </summary>
    Private m_Row As KassenVorgänge.KassenVorgängeRow
    Public Property Row() As KassenVorgänge.KassenVorgängeRow
        Get
            Return m_Row
        End Get
        Set(ByVal value As KassenVorgänge.KassenVorgängeRow)
            m_Row = value
            ' The constructor assigns the row through this property, so the event is raised there
            ' too; no handler is attached yet at that point, and RaiseEvent then does nothing.
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>The list the line stands in (the receipt's lines), where it was made with one.</summary>
    Public Property Positionen As ObservableCollection(Of clsDaten_Vorgänge_Row)
    ''' <summary>The customer of the receipt when the line was made.</summary>
    Public Property AdrNummer As Integer
    ''' <summary>How many of the bundle's articles the line stands for.</summary>
    Public Property BundleAnzahl As Integer

    ''' <summary>KassenVorgänge.VorgangsArt (stored as text) as its number.</summary>
    Public Property VorgangsArt As Integer
        Get
            ' Val reads the leading number of the text and gives 0 for text that has none. So "8"
            ' reads as 8 and an empty column reads as 0. The Double that Val returns is then
            ' handed to UtilInt.NZ to get the Integer.
            Return UtilInt.NZ(Val(UtilString.NZ(Row("VorgangsArt"))))
        End Get
        Set(value As Integer)
            ' The column holds text, so 8 is written as "8"; the getter parses it back.
            Row("VorgangsArt") = CStr(value) : PropertyChanged("VorgangsArt")
        End Set
    End Property

    ''' <summary>
    ''' The column properties below all follow one pattern. The name passed to Row must match the
    ''' dataset column exactly, or the DataRow indexer throws an ArgumentException at first use.
    ''' </summary>
    Public Property KassenNr As Integer
        Get
            Return UtilInt.NZ(Row("KassenNr"))
        End Get
        Set(value As Integer)
            ' Writing a field of an unchanged row that sits in its table marks the row Modified,
            ' so a later Speichern sends an update for it.
            Row("KassenNr") = value : PropertyChanged("KassenNr")
        End Set
    End Property
    Public Property BelegNr As Integer
        Get
            Return UtilInt.NZ(Row("BelegNr"))
        End Get
        Set(value As Integer)
            Row("BelegNr") = value : PropertyChanged("BelegNr")
        End Set
    End Property
    Public Property LfdNummer As Integer
        Get
            Return UtilInt.NZ(Row("LfdNummer"))
        End Get
        Set(value As Integer)
            Row("LfdNummer") = value : PropertyChanged("LfdNummer")
        End Set
    End Property
    Public Property ArtikelIdent As Integer
        Get
            Return UtilInt.NZ(Row("ArtikelIdent"))
        End Get
        Set(value As Integer)
            Row("ArtikelIdent") = value : PropertyChanged("ArtikelIdent")
        End Set
    End Property
    Public Property ISBN As String
        Get
            Return UtilString.NZ(Row("ISBN"))
        End Get
        Set(value As String)
            Row("ISBN") = value : PropertyChanged("ISBN")
        End Set
    End Property
    Public Property ArtikelNummer As String
        Get
            Return UtilString.NZ(Row("ArtikelNummer"))
        End Get
        Set(value As String)
            Row("ArtikelNummer") = value : PropertyChanged("ArtikelNummer")
        End Set
    End Property
    Public Property MatchCode As String
        Get
            Return UtilString.NZ(Row("MatchCode"))
        End Get
        Set(value As String)
            Row("MatchCode") = value : PropertyChanged("MatchCode")
        End Set
    End Property
    Public Property Bezeichnung As String
        Get
            Return UtilString.NZ(Row("Bezeichnung"))
        End Get
        Set(value As String)
            Row("Bezeichnung") = value : PropertyChanged("Bezeichnung")
        End Set
    End Property
    Public Property Beschreibung As String
        Get
            Return UtilString.NZ(Row("Beschreibung"))
        End Get
        Set(value As String)
            Row("Beschreibung") = value : PropertyChanged("Beschreibung")
        End Set
    End Property
    Public Property Menge As Double
        Get
            Return UtilDouble.NZ(Row("Menge"))
        End Get
        Set(value As Double)
            Row("Menge") = value : PropertyChanged("Menge")
        End Set
    End Property
    Public Property VK As Double
        Get
            Return UtilDouble.NZ(Row("VK"))
        End Get
        Set(value As Double)
            Row("VK") = value : PropertyChanged("VK")
        End Set
    End Property
    ''' <summary>
    ''' Gesamt is stored as written; setting Menge, VK or Rabatt here does not recompute it.
    ''' </summary>
    Public Property Gesamt As Double
        Get
            Return UtilDouble.NZ(Row("Gesamt"))
        End Get
        Set(value As Double)
            Row("Gesamt") = value : PropertyChanged("Gesamt")
        End Set
    End Property
    Public Property Datum As Date
        Get
            Return UtilDate.NZ(Row("Datum"))
        End Get
        Set(value As Date)
            Row("Datum") = value : PropertyChanged("Datum")
        End Set
    End Property
    Public Property LagerNummer As String
        Get
            Return UtilString.NZ(Row("LagerNummer"))
        End Get
        Set(value As String)
            Row("LagerNummer") = value : PropertyChanged("LagerNummer")
        End Set
    End Property
    Public Property MWSt As String
        Get
            Return UtilString.NZ(Row("MWSt"))
        End Get
        Set(value As String)
            Row("MWSt") = value : PropertyChanged("MWSt")
        End Set
    End Property
    Public Property NichtImLager As Boolean
        Get
            Return UtilBool.NZ(Row("NichtImLager"))
        End Get
        Set(value As Boolean)
            Row("NichtImLager") = value : PropertyChanged("NichtImLager")
        End Set
    End Property
    Public Property VorgangsArtikel As Boolean
        Get
            Return UtilBool.NZ(Row("VorgangsArtikel"))
        End Get
        Set(value As Boolean)
            Row("VorgangsArtikel") = value : PropertyChanged("VorgangsArtikel")
        End Set
    End Property
    Public Property Rabatt As Double
        Get
            Return UtilDouble.NZ(Row("Rabatt"))
        End Get
        Set(value As Double)
            Row("Rabatt") = value : PropertyChanged("Rabatt")
        End Set
    End Property
    Public Property ReservierungsNummer As String
        Get
            Return UtilString.NZ(Row("ReservierungsNummer"))
        End Get
        Set(value As String)
            Row("ReservierungsNummer") = value : PropertyChanged("ReservierungsNummer")
        End Set
    End Property
    Public Property Lager As Integer
        Get
            Return UtilInt.NZ(Row("Lager"))
        End Get
        Set(value As Integer)
            Row("Lager") = value : PropertyChanged("Lager")
        End Set
    End Property
    Public Property Vk2 As Double
        Get
            Return UtilDouble.NZ(Row("Vk2"))
        End Get
        Set(value As Double)
            Row("Vk2") = value : PropertyChanged("Vk2")
        End Set
    End Property
    Public Property BestandNachVK As Double
        Get
            Return UtilDouble.NZ(Row("BestandNachVK"))
        End Get
        Set(value As Double)
            Row("BestandNachVK") = value : PropertyChanged("BestandNachVK")
        End Set
    End Property
    Public Property LetzterAbgleich As Date
        Get
            Return UtilDate.NZ(Row("LetzterAbgleich"))
        End Get
        Set(value As Date)
            Row("LetzterAbgleich") = value : PropertyChanged("LetzterAbgleich")
        End Set
    End Property
    Public Property LagerBereitsGebucht As Boolean
        Get
            Return UtilBool.NZ(Row("LagerBereitsGebucht"))
        End Get
        Set(value As Boolean)
            Row("LagerBereitsGebucht") = value : PropertyChanged("LagerBereitsGebucht")
        End Set
    End Property
    Public Property GutscheinVonKasse As Integer
        Get
            Return UtilInt.NZ(Row("GutscheinVonKasse"))
        End Get
        Set(value As Integer)
            Row("GutscheinVonKasse") = value : PropertyChanged("GutscheinVonKasse")
        End Set
    End Property
    Public Property LG_Buch_Übertragen As Boolean
        Get
            Return UtilBool.NZ(Row("LG_Buch_Übertragen"))
        End Get
        Set(value As Boolean)
            Row("LG_Buch_Übertragen") = value : PropertyChanged("LG_Buch_Übertragen")
        End Set
    End Property
    Public Property VonVerlag As Boolean
        Get
            Return UtilBool.NZ(Row("VonVerlag"))
        End Get
        Set(value As Boolean)
            Row("VonVerlag") = value : PropertyChanged("VonVerlag")
        End Set
    End Property
    Public Property FiBu_Konto As String
        Get
            Return UtilString.NZ(Row("FiBu_Konto"))
        End Get
        Set(value As String)
            Row("FiBu_Konto") = value : PropertyChanged("FiBu_Konto")
        End Set
    End Property
    Public Property ReservierungsArt As Integer
        Get
            Return UtilInt.NZ(Row("ReservierungsArt"))
        End Get
        Set(value As Integer)
            Row("ReservierungsArt") = value : PropertyChanged("ReservierungsArt")
        End Set
    End Property
    Public Property Zeitmarke As Object
        Get
            ' Unlike the other getters, this returns the raw column value with no NZ conversion,
            ' so callers get DBNull.Value for an empty column.
            Return Row("Zeitmarke")
        End Get
        Set(value As Object)
            Row("Zeitmarke") = value : PropertyChanged("Zeitmarke")
        End Set
    End Property
    Public Property Gebucht As Boolean
        Get
            Return UtilBool.NZ(Row("Gebucht"))
        End Get
        Set(value As Boolean)
            Row("Gebucht") = value : PropertyChanged("Gebucht")
        End Set
    End Property
    Public Property MwstSatz As Double
        Get
            Return UtilDouble.NZ(Row("MwstSatz"))
        End Get
        Set(value As Double)
            Row("MwstSatz") = value : PropertyChanged("MwstSatz")
        End Set
    End Property
    Public Property GutscheinVonFilialNr As Integer
        Get
            Return UtilInt.NZ(Row("GutscheinVonFilialNr"))
        End Get
        Set(value As Integer)
            Row("GutscheinVonFilialNr") = value : PropertyChanged("GutscheinVonFilialNr")
        End Set
    End Property
    Public Property BundleArtikel As String
        Get
            Return UtilString.NZ(Row("BundleArtikel"))
        End Get
        Set(value As String)
            Row("BundleArtikel") = value : PropertyChanged("BundleArtikel")
        End Set
    End Property
    Public Property HKZ As String
        Get
            Return UtilString.NZ(Row("HKZ"))
        End Get
        Set(value As String)
            Row("HKZ") = value : PropertyChanged("HKZ")
        End Set
    End Property
    Public Property BestellNr As String
        Get
            Return UtilString.NZ(Row("BestellNr"))
        End Get
        Set(value As String)
            Row("BestellNr") = value : PropertyChanged("BestellNr")
        End Set
    End Property
    Public Property Skonto As Double
        Get
            Return UtilDouble.NZ(Row("Skonto"))
        End Get
        Set(value As Double)
            Row("Skonto") = value : PropertyChanged("Skonto")
        End Set
    End Property
    Public Property NettoVK As Double
        Get
            Return UtilDouble.NZ(Row("NettoVK"))
        End Get
        Set(value As Double)
            Row("NettoVK") = value : PropertyChanged("NettoVK")
        End Set
    End Property
    Public Property Ek As Double
        Get
            Return UtilDouble.NZ(Row("Ek"))
        End Get
        Set(value As Double)
            Row("Ek") = value : PropertyChanged("Ek")
        End Set
    End Property
    Public Property DSGVO_Daten As String
        Get
            Return UtilString.NZ(Row("DSGVO_Daten"))
        End Get
        Set(value As String)
            Row("DSGVO_Daten") = value : PropertyChanged("DSGVO_Daten")
        End Set
    End Property

    ''' <summary>The quantity as the till's line grid edits it (Menge).</summary>
    Public Property EingabeMenge As Double
        Get
            ' Reads the same column as Menge; the separate name gives the grid its own property to
            ' bind.
            Return Menge
        End Get
        Set(value As Double)
            ' Setting Menge raises "Menge" first, and then this raises "EingabeMenge", so bindings
            ' on either name refresh.
            Menge = value : PropertyChanged("EingabeMenge")
        End Set
    End Property

    ''' <summary>The line text as the till's line grid edits it (MatchCode).</summary>
    Public Property EingabeMatchCode As String
        Get
            Return MatchCode
        End Get
        Set(value As String)
            ' As with EingabeMenge, two notifications follow: MatchCode first, then
            ' EingabeMatchCode.
            MatchCode = value : PropertyChanged("EingabeMatchCode")
        End Set
    End Property

    ''' <summary>Deletes the line in the database.</summary>
    Public Sub Löschen()
        ' Delete marks the row Deleted so that the following Update sends a delete for it;
        ' reversing the two calls would send nothing for this row. The line stays in Positionen,
        ' because this method does not remove it.
        Row.Delete()
        objTableAdapter.Update(Row)
        ' Tells bindings that the row changed once the delete has gone out.
        PropertyChanged("Row")
    End Sub

    ''' <summary>Writes the line (new or changed) to the database.</summary>
    Public Sub Speichern()
        ' The adapter sends an insert, update or delete according to the row's RowState, and an
        ' unchanged row produces no command.
        objTableAdapter.Update(Row)
    End Sub

    ''' <summary>
    ''' Set only in the constructor; Speichern and Löschen both write through it, so it must not be
    ''' Nothing when either of them runs.
    ''' </summary>
    Private ReadOnly objTableAdapter As KassenVorgängeTableAdapters.KassenVorgängeTableAdapter

    ''' <summary>
    ''' Base constructor. The other two overloads chain into it, so the row and adapter are set
    ''' before their own fields.
    ''' </summary>
    Public Sub New(R As KassenVorgänge.KassenVorgängeRow, objTableAdapter As KassenVorgängeTableAdapters.KassenVorgängeTableAdapter)
        ' Goes through the Row property, so the "Row" notification is raised here as well.
        Row = R
        Me.objTableAdapter = objTableAdapter
    End Sub

    ''' <summary>
    ''' Adds the line's list and the customer number to the base constructor; AdrNummer is 0 when it
    ''' is left out.
    ''' </summary>
    Public Sub New(R As KassenVorgänge.KassenVorgängeRow, objTableAdapter As KassenVorgängeTableAdapters.KassenVorgängeTableAdapter, Positionen As ObservableCollection(Of clsDaten_Vorgänge_Row), Optional AdrNummer As Integer = 0)
        Me.New(R, objTableAdapter)
        Me.Positionen = Positionen
        Me.AdrNummer = AdrNummer
    End Sub

    ''' <summary>
    ''' BundleAnzahl comes before Positionen here, unlike in the overload it calls. Arguments passed
    ''' by position must follow this order.
    ''' </summary>
    Public Sub New(R As KassenVorgänge.KassenVorgängeRow, objTableAdapter As KassenVorgängeTableAdapters.KassenVorgängeTableAdapter, BundleAnzahl As Integer, Positionen As ObservableCollection(Of clsDaten_Vorgänge_Row), AdrNummer As Integer)
        Me.New(R, objTableAdapter, Positionen, AdrNummer)
        Me.BundleAnzahl = BundleAnzahl
    End Sub

    ''' <summary>
    ''' The interface event is kept private under another name so that the public PropertyChanged
    ''' Sub can raise it. Handlers still attach through INotifyPropertyChanged.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(Name As String)
        ' The sender is always this wrapper; bindings refresh only the property whose name is
        ' passed.
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class
