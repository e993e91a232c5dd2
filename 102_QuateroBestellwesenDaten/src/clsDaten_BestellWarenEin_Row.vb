' Wraps a single typed BestellWarenEin row in bindable objects. The definition class maps each
' column to a property that substitutes neutral defaults for missing values and raises change
' notifications. The derived classes add saving and display data. The Eingabe_ setters of the
' display class write into the row and immediately push it back through the table adapter passed
' to the constructor. That display class also lazily loads related element data by KopfNummer and
' ID_Elemente and exposes fields of the first loaded element row.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

''' <summary>
''' Base wrapper in which every column property reads through m_Row, so the getters return "", 0,
''' False or the fixed default date whenever no row is attached, while the setters write straight
''' into Row and therefore need a row to be present.
''' </summary>
Public Class clsDaten_BestellWarenEin_Row_Definition
    Implements INotifyPropertyChanged

    Private m_Row As BestellWarenEin.BestellWarenEinRow

    ''' <summary>
    ''' Assigning a new row raises a notification only for "Row", not for the individual column
    ''' properties, so bindings on those columns refresh only if they react to the Row change or are
    ''' rebound.
    ''' </summary>
    Property Row As BestellWarenEin.BestellWarenEinRow
        Get
            Return m_Row
        End Get
        Set(value As BestellWarenEin.BestellWarenEinRow)
            m_Row = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' The event is private but bound to the interface, so binding engines subscribe through
    ''' INotifyPropertyChanged while code raises it through the PropertyChanged method below.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler _
        Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Public so that derived classes can announce their own computed or Eingabe_ properties
    ''' through the same interface event.
    ''' </summary>
    Public Sub PropertyChanged(Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>
    ''' Goes through the Row property, so construction already raises a "Row" notification, at a
    ''' point where no handler has been attached yet.
    ''' </summary>
    Public Sub New(R As BestellWarenEin.BestellWarenEinRow)
        Me.Row = R
    End Sub

    Public Property KopfNummer As String
        Get
            ' Each getter follows this pattern: fall back to the neutral value when no row is
            ' attached, otherwise pass the column through the NZ helper with the same neutral
            ' value.
            If Row IsNot Nothing Then Return UtilString.NZ(Row.KopfNummer, "")
            Return ""
        End Get
        Set(value As String)
            ' Each setter follows this pattern: normalize the value, store it in the row and raise
            ' a notification under the property's own name; nothing is written to the database
            ' here.
            Row.KopfNummer = UtilString.NZ(value, "")
            PropertyChanged("KopfNummer")
        End Set
    End Property

    Public Property LieferscheinNummer As String
        Get
            If Row IsNot Nothing Then Return UtilString.NZ(Row.LieferscheinNummer, "")
            Return ""
        End Get
        Set(value As String)
            Row.LieferscheinNummer = UtilString.NZ(value, "")
            PropertyChanged("LieferscheinNummer")
        End Set
    End Property


    Public Property LaufendeNummer As Integer
        Get
            If Row IsNot Nothing Then Return UtilInt.NZ(Row.LaufendeNummer, 0)
            Return 0
        End Get
        Set(value As Integer)
            Row.LaufendeNummer = UtilInt.NZ(value, 0)
            PropertyChanged("LaufendeNummer")
        End Set
    End Property


    Public Property Ek As Double
        Get
            If Row IsNot Nothing Then Return UtilDouble.NZ(Row.Ek, 0)
            Return 0
        End Get
        Set(value As Double)
            Row.Ek = UtilDouble.NZ(value, 0)
            PropertyChanged("Ek")
        End Set
    End Property

    Public Property Stueck As Double
        Get
            If Row IsNot Nothing Then Return UtilDouble.NZ(Row.Stueck, 0)
            Return 0
        End Get
        Set(value As Double)
            Row.Stueck = UtilDouble.NZ(value, 0)
            PropertyChanged("Stueck")
        End Set
    End Property

    ''' <summary>
    ''' The fallback for a missing row is a fixed date parsed from text, and the getter uses the NZ
    ''' overload without an explicit default.
    ''' </summary>
    Public Property LieferDatum As Date
        Get
            If Row IsNot Nothing Then Return UtilDate.NZ(Row.LieferDatum)
            Return CDate("01.01.1900")
        End Get
        Set(value As Date)
            ' The same fixed date is passed as the default when storing.
            Row.LieferDatum = UtilDate.NZ(value, CDate("01.01.1900"))
            PropertyChanged("LieferDatum")
        End Set
    End Property

    Public Property ArtikelIdent As Integer
        Get
            If Row IsNot Nothing Then Return UtilInt.NZ(Row.ArtikelIdent, 0)
            Return 0
        End Get
        Set(value As Integer)
            Row.ArtikelIdent = UtilInt.NZ(value, 0)
            PropertyChanged("ArtikelIdent")
        End Set
    End Property

    Public Property Geliefert As Boolean
        Get
            If Row IsNot Nothing Then Return UtilBool.NZ(Row.Geliefert, False)
            Return False
        End Get
        Set(value As Boolean)
            Row.Geliefert = UtilBool.NZ(value, False)
            PropertyChanged("Geliefert")
        End Set
    End Property

    Public Property LagerNummer As Integer
        Get
            If Row IsNot Nothing Then Return UtilInt.NZ(Row.LagerNummer, 0)
            Return 0
        End Get
        Set(value As Integer)
            Row.LagerNummer = UtilInt.NZ(value, 0)
            PropertyChanged("LagerNummer")
        End Set
    End Property

    Public Property RestMenge As Double
        Get
            If Row IsNot Nothing Then Return UtilDouble.NZ(Row.RestMenge, 0)
            Return 0
        End Get
        Set(value As Double)
            Row.RestMenge = UtilDouble.NZ(value, 0)
            PropertyChanged("RestMenge")
        End Set
    End Property

    Public Property NochOffen As Double
        Get
            If Row IsNot Nothing Then Return UtilDouble.NZ(Row.NochOffen, 0)
            Return 0
        End Get
        Set(value As Double)
            Row.NochOffen = UtilDouble.NZ(value, 0)
            PropertyChanged("NochOffen")
        End Set
    End Property

    Public Property HKZ As String
        Get
            If Row IsNot Nothing Then Return UtilString.NZ(Row.HKZ, "")
            Return ""
        End Get
        Set(value As String)
            Row.HKZ = UtilString.NZ(value, "")
            PropertyChanged("HKZ")
        End Set
    End Property

    Public Property BestellNummer As String
        Get
            If Row IsNot Nothing Then Return UtilString.NZ(Row.BestellNummer, "")
            Return ""
        End Get
        Set(value As String)
            Row.BestellNummer = UtilString.NZ(value, "")
            PropertyChanged("BestellNummer")
        End Set
    End Property

    Public Property Gebucht As Boolean
        Get
            If Row IsNot Nothing Then Return UtilBool.NZ(Row.Gebucht, False)
            Return False
        End Get
        Set(value As Boolean)
            Row.Gebucht = UtilBool.NZ(value, False)
            PropertyChanged("Gebucht")
        End Set
    End Property


    Public Property ID As Integer
        Get
            If Row IsNot Nothing Then Return UtilInt.NZ(Row.ID, 0)
            Return 0
        End Get
        Set(value As Integer)
            Row.ID = UtilInt.NZ(value, 0)
            PropertyChanged("ID")
        End Set
    End Property

    Public Property RechnungsNummer As String
        Get
            If Row IsNot Nothing Then Return UtilString.NZ(Row.RechnungsNummer, "")
            Return ""
        End Get
        Set(value As String)
            Row.RechnungsNummer = UtilString.NZ(value, "")
            PropertyChanged("RechnungsNummer")
        End Set
    End Property

    Public Property ID_Elemente As Integer
        Get
            If Row IsNot Nothing Then Return UtilInt.NZ(Row.ID_Elemente, 0)
            Return 0
        End Get
        Set(value As Integer)
            Row.ID_Elemente = UtilInt.NZ(value, 0)
            PropertyChanged("ID_Elemente")
        End Set
    End Property


End Class


'alle rows werden normal angezeigt und können auch geändert werden 
Public Class clsDaten_BestellWarenEin_Row
    Inherits clsDaten_BestellWarenEin_Row_Definition

    ''' <summary>
    ''' Re-entrancy flag for Speichern, kept per instance.
    ''' </summary>
    Private BeimSpeichern As Boolean = False
    Private objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter
    'Row ist die geerbte Variable

    Sub Speichern()
        If BeimSpeichern = True Then Exit Sub
        BeimSpeichern = True
        objWarenEinTableAdapter.Update(Row)
        BeimSpeichern = False
    End Sub

    ''' <summary>
    ''' Stores no adapter, while Speichern calls Update on the adapter field.
    ''' </summary>
    Public Sub New(R As BestellWarenEin.BestellWarenEinRow)
        MyBase.New(R)
        ' Row was already set by the base constructor; this assignment raises a second "Row"
        ' notification.
        Row = R
        objWarenEinTableAdapter = Nothing
    End Sub

    Public Sub New(R As BestellWarenEin.BestellWarenEinRow,
                   objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objWarenEinTableAdapter = objWarenEinTableAdapter
    End Sub


    ''' <summary>
    ''' Chains to the two-argument constructor with both row and adapter empty, so every getter
    ''' returns its default.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

End Class

''' <summary>
''' Display variant whose Eingabe_ properties write, notify and save in one step, while its
''' read-only properties pull texts, prices and quantities from the related element row.
''' </summary>
Public Class clsDaten_BestellWarenEin_Row_Anzeige
    Inherits clsDaten_BestellWarenEin_Row_Definition

    Private BeimSpeichern As Boolean = False
    Private objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter

    'Row ist die geerbte Variable
    '-----------------------------------------------
    Private m_objBestellElemente As clsDaten_BestellElemente

    ''' <summary>
    ''' Created on first access from KopfNummer, then positioned by ID_Elemente; the result is
    ''' cached, so later changes to Row or to its ID_Elemente do not reload it.
    ''' </summary>
    Public ReadOnly Property objBestellElemente As clsDaten_BestellElemente
        Get
            If m_objBestellElemente Is Nothing Then
                m_objBestellElemente = New clsDaten_BestellElemente(KopfNummer)
                m_objBestellElemente.PositionLesen_ID(UtilInt.NZ(ID_Elemente))
            End If
            Return m_objBestellElemente
        End Get
    End Property
    '-----------------------------------------------


    Dim m_Eingabe_EK As Double

    ''' <summary>
    ''' Reads and writes the same Ek column as the base property; the setter adds a plausibility
    ''' prompt and saves.
    ''' </summary>
    Property Eingabe_Ek As Double
        Get
            Return Ek
        End Get
        Set(value As Double)
            ' The check runs only when NumLeer does not report the current Ek as empty; it asks
            ' for confirmation when the entry lies outside half to double the current Ek, e.g.
            ' with Ek 10 an entry of 25 (above 20) or 4 (below 5) asks, while 15 passes silently.
            If UtilDouble.NumLeer(Me.Ek) = False Then
                If value > Ek * 2 OrElse value < Ek / 2 Then
                    Dim iantwort As Integer = EvrovanWpfMsgBox.ShowSimple("Achtung - der eingegebene EK ist mehr als doppelt so hoch wie der Artikel EK",
                                                                  "EK Preis eventuell falsch",
                                                                  "JA - Preis stimmt",
                                                                  "Nein - Preis ist falsch")
                    ' Any answer other than Yes discards the entry and keeps the current Ek, which
                    ' is still written back and saved below.
                    If iantwort = System.Windows.MessageBoxResult.Yes Then

                    Else
                        value = UtilDouble.NZ(Me.Ek, 0)
                    End If
                End If
            End If
            ' Goes through the base Ek setter, so both "Ek" and "Eingabe_Ek" are announced before
            ' saving.
            Ek = UtilDouble.NZ(value, 0)
            PropertyChanged("Eingabe_Ek")
            Speichern()
        End Set
    End Property

    Dim m_Eingabe_Stück As Double
    Property Eingabe_Stueck As Double
        Get
            Return Stueck
        End Get
        Set(value As Double)
            ' Entering a delivered quantity also recomputes the remainder and the delivered flag:
            ' with NochOffen 10 and an entry of 4, RestMenge becomes 6 and Geliefert becomes True;
            ' an entry of 0 sets Geliefert to False.
            Stueck = UtilDouble.NZ(value, 0)
            RestMenge = NochOffen - value
            ' The Eingabe_Geliefert setter saves by itself, so the row is sent to the adapter here
            ' and again at the end of this setter.
            Eingabe_Geliefert = (Stueck > 0)
            PropertyChanged("Eingabe_Stueck")
            Speichern()
        End Set
    End Property

    Property Eingabe_LieferDatum As Date
        Get
            Return LieferDatum
        End Get
        Set(value As Date)

            ' Goes through the base setter, so both "LieferDatum" and "Eingabe_LieferDatum" are
            ' announced before saving.
            LieferDatum = value
            PropertyChanged("Eingabe_LieferDatum")
            Speichern()
        End Set
    End Property


    Property Eingabe_Geliefert As Boolean
        Get
            Return Geliefert
        End Get
        Set(value As Boolean)

            ' As with the date, the base setter announces "Geliefert" and this setter adds its own
            ' name before saving.
            Geliefert = value
            PropertyChanged("Eingabe_Geliefert")
            Speichern()
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the first loaded element row; with no element rows the getter returns 0 and
    ''' the setter does nothing.
    ''' </summary>
    Property LagerMenge As Double
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilDouble.NZ(objBestellElemente.Rows(0).LagerMenge)
            End If

            Return 0

        End Get
        Set(value As Double)
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                objBestellElemente.Rows(0).LagerMenge = UtilDouble.NZ(value)
                ' Saved through the element row's own Speichern rather than this object's adapter,
                ' and no change notification is raised for LagerMenge.
                objBestellElemente.Rows(0).Speichern()
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the read-only properties below read the first element row and fall back to 0 or ""
    ''' when the element data holds no rows.
    ''' </summary>
    ReadOnly Property Vk1 As Double
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilDouble.NZ(objBestellElemente.Rows(0).Vk1)
            End If
            Return 0
        End Get

    End Property

    ReadOnly Property Vk2 As Double
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilDouble.NZ(objBestellElemente.Rows(0).Vk1)
            End If
            Return 0
        End Get
    End Property


    Public ReadOnly Property PosAusProjekt As String
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilString.NZ(objBestellElemente.Rows(0).PosAusProjekt)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property PositionsNummer As String
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilString.NZ(objBestellElemente.Rows(0).PositionsNummer)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property Text1 As String
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilString.NZ(objBestellElemente.Rows(0).Text1)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property Text2 As String
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilString.NZ(objBestellElemente.Rows(0).Text2)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property Text3 As String
        Get
            Return UtilString.NZ(objBestellElemente.Rows(0).Text1)
        End Get
    End Property

    Public ReadOnly Property AnzeigeKurztext As String
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                ' Joins Text1, Text2 and Text3 with single spaces, and missing parts become empty
                ' strings, so "Schraube", nothing and "M6" give "Schraube  M6" with two spaces in
                ' the middle.
                Return UtilString.NZ(objBestellElemente.Rows(0).Text1) & " " _
                        & UtilString.NZ(objBestellElemente.Rows(0).Text2) & " " _
                        & UtilString.NZ(objBestellElemente.Rows(0).Text3)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property Langtext As String
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilString.NZ(objBestellElemente.Rows(0).Langtext)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property MengenEinheit As String
        Get
            If objBestellElemente IsNot Nothing AndAlso objBestellElemente.Rows.Count > 0 Then
                Return UtilString.NZ(objBestellElemente.Rows(0).MengenEinheit)
            End If
            Return ""
        End Get
    End Property


    ''' <summary>
    ''' Same guarded save as in clsDaten_BestellWarenEin_Row, using this class's own private adapter
    ''' field.
    ''' </summary>
    Sub Speichern()
        If BeimSpeichern = True Then Exit Sub
        BeimSpeichern = True
        objWarenEinTableAdapter.Update(Row)
        BeimSpeichern = False
    End Sub


    ''' <summary>
    ''' Stores no adapter, so Speichern, which every Eingabe_ setter calls, has none to update
    ''' through.
    ''' </summary>
    Public Sub New(R As BestellWarenEin.BestellWarenEinRow)
        MyBase.New(R)
        Row = R
        objWarenEinTableAdapter = Nothing
    End Sub

    Public Sub New(R As BestellWarenEin.BestellWarenEinRow,
                   objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objWarenEinTableAdapter = objWarenEinTableAdapter
    End Sub


    ''' <summary>
    ''' Leaves row and adapter empty; getters then return defaults, and objBestellElemente is built
    ''' from an empty KopfNummer and an ID_Elemente of 0.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

End Class
'für die Ansicht in der ÜbersichtsList
Public Class clsDaten_BestellWarenEin_Row_Uebersicht
    Inherits clsDaten_BestellWarenEin_Row_Anzeige

    ''' <summary>
    ''' This field is separate from the base class's private adapter; the inherited Speichern uses
    ''' the base field, which MyBase.New fills from the same argument.
    ''' </summary>
    Private objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter

    Public Sub New(R As BestellWarenEin.BestellWarenEinRow)
        MyBase.New(R)
        Row = R
        objWarenEinTableAdapter = Nothing
    End Sub

    ''' <summary>
    ''' Passes the adapter on to the base constructor as well, so the inherited Eingabe_ setters can
    ''' save.
    ''' </summary>
    Public Sub New(R As BestellWarenEin.BestellWarenEinRow,
                   objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objWarenEinTableAdapter = objWarenEinTableAdapter
    End Sub


    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

End Class

''' <summary>
''' Header variant that adds only a combined number-and-date text; it keeps the adapter in a public
''' field and has no save method of its own.
''' </summary>
Public Class clsDaten_BestellWarenEin_Row_LSKopf
    Inherits clsDaten_BestellWarenEin_Row_Definition

    Public objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter

    Public Sub New(R As BestellWarenEin.BestellWarenEinRow)
        MyBase.New(R)
        Row = R
        objWarenEinTableAdapter = Nothing
    End Sub

    Public ReadOnly Property LieferscheinUndDatum As String
        Get
            ' Produces e.g. "L-17 vom: " followed by the short date in the current culture;
            ' without a row it shows an empty number and the fixed default date.
            Dim istr As String = UtilString.NZ(LieferscheinNummer)
            Return istr & " vom: " & LieferDatum.ToShortDateString
        End Get
    End Property

    Public Sub New(R As BestellWarenEin.BestellWarenEinRow,
                   objWarenEinTableAdapter As BestellWarenEinTableAdapters.BestellWarenEinTableAdapter)
        MyBase.New(R)
        Row = R
        Me.objWarenEinTableAdapter = objWarenEinTableAdapter
    End Sub


    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

End Class
