' Wraps the rows of statistics DataTables in bindable objects and loads them into observable
' collections for year and month views. Statistik_WochenTag_Row_Definition holds one DataRow and
' reads the current-year and previous-year figures from fixed column names on every get. Four
' subclasses add the date and period columns of a day, week, month or year row.
' clsDaten_Statistik_Jahr and clsDaten_Statistik_Monat copy their date range into a Storeds
' object, fetch a DataTable from it, and rebuild their Rows collection in place; Rows stays empty
' until Lesen has run.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen

''' <summary>
''' Every figure is read live from the held DataRow, so replacing Row changes what all properties
''' return at once.
''' </summary>
Public Class Statistik_WochenTag_Row_Definition
	Implements INotifyPropertyChanged

	Private m_Row As DataRow

	Public Property Row As DataRow
		Get
			Return m_Row
		End Get
		Set(ByVal value As DataRow)
			m_Row = value
			' Only the name Row is announced; since every other property reads through Row on each
			' get, a listener that refreshes on this notice sees all the new values.
			PropertyChanged("Row")
		End Set
	End Property
	Public ReadOnly Property ID As Integer
		Get
			' Row("ID") returns Object and is converted implicitly, so a DBNull or non-numeric
			' value throws InvalidCastException here.
			Return Row("ID")
		End Get
	End Property
	Public ReadOnly Property Stueck As Double
		Get
			' Each figure goes through UtilDouble.NZ with 0 and then UtilDouble.SetNachkomma with
			' 2; a column name missing from the table throws ArgumentException on get, so the
			' table must carry every name read in this class.
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Stueck"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Gesamt As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Gesamt"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Null As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Null"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Halb As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Halb"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Voll As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Voll"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Stueck_VorJahr As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Stueck_VorJahr"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Gesamt_VorJahr As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Gesamt_VorJahr"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Null_VorJahr As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Null_VorJahr"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Halb_VorJahr As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Halb_VorJahr"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Umsatz_Voll_VorJahr As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Umsatz_Voll_VorJahr"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Stueck As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Stueck"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Null As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Null"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Halb As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Halb"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Voll As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Voll"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Gesamt As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Gesamt"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Stueck_Prozent As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Stueck_Prozent"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Null_Prozent As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Null_Prozent"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Halb_Prozent As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Halb_Prozent"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Voll_Prozent As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Voll_Prozent"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property Diff_Umsatz_Gesamt_Prozent As Double
		Get
			Return UtilDouble.SetNachkomma(UtilDouble.NZ(Row("Diff_Umsatz_Gesamt_Prozent"), 0), 2)
		End Get
	End Property
	Public ReadOnly Property UmsatzArt As String
		Get
			' Converting a DBNull value to String throws InvalidCastException.
			Return Row("UmsatzArt")
		End Get
	End Property
	''' <summary>
	''' Declared Private under its own name so the public Sub can carry the name PropertyChanged;
	''' binding clients still reach the event through INotifyPropertyChanged.
	''' </summary>
	Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

	Public Sub PropertyChanged(Name As String)
		RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
	End Sub

	''' <summary>
	''' Only the row reference is stored; the setter raises the Row notification, which has no
	''' handlers attached during construction.
	''' </summary>
	Sub New(ByRef R As DataRow)
		Row = R
	End Sub
End Class

Public Class Statistik_WochenTag_Tag_Row
	Inherits Statistik_WochenTag_Row_Definition
	Public ReadOnly Property Datum As Date
		Get
			Return Row("Datum")
		End Get
	End Property
	Public ReadOnly Property WochenTag As String
		Get
			' WeekdayName accepts 1 to 7 and counts from the current culture's first day of week,
			' so with a Monday-first culture 1 gives Monday's name; any other value throws
			' ArgumentException.
			Return WeekdayName(UtilInt.NZ(Row("WochenTag")))
		End Get
	End Property
	Public ReadOnly Property Datum_VorJahr As Date
		Get
			Return Row("Datum_VorJahr")
		End Get
	End Property
	Public ReadOnly Property WochenTag_VorJahr As String
		Get
			Return WeekdayName(UtilInt.NZ(Row("WochenTag_VorJahr")))
		End Get
	End Property

	Sub New(ByRef R As DataRow)
		MyBase.New(R)
		' MyBase.New has already stored R; this assignment only repeats the Row notification,
		' still with no handler attached.
		Row = R
	End Sub
End Class

Public Class Statistik_WochenTag_Woche_Row
	Inherits Statistik_WochenTag_Row_Definition
	Public ReadOnly Property VonDatum As Date
		Get
			Return Row("VonDatum")
		End Get
	End Property
	Public ReadOnly Property BisDatum As Date
		Get
			Return Row("BisDatum")
		End Get
	End Property
	Public ReadOnly Property Woche As String
		Get
			Dim x As Date = Row("VonDatum")
			' Weeks start on Sunday, and by default the week holding the year's first day counts
			' as week 1, so each Sunday starts a new number; a result of 7 yields "KW 7".
			Return "KW " & DatePart(DateInterval.WeekOfYear, x, vbSunday)
		End Get
	End Property
	Public ReadOnly Property VonDatum_VorJahr As Date
		Get
			Return Row("VonDatum_VorJahr")
		End Get
	End Property
	Public ReadOnly Property BisDatum_VorJahr As Date
		Get
			Return Row("BisDatum_VorJahr")
		End Get
	End Property
	Public ReadOnly Property Woche_VorJahr As String
		Get
			Dim x As Date = Row("VonDatum_VorJahr")
			' Same numbering rule as Woche, applied to the previous-year start date.
			Return "KW " & DatePart(DateInterval.WeekOfYear, x, vbSunday)
		End Get
	End Property
	Sub New(ByRef R As DataRow)
		MyBase.New(R)
		Row = R
	End Sub
End Class

Public Class Statistik_WochenTag_Monat_Row
	Inherits Statistik_WochenTag_Row_Definition
	Public ReadOnly Property VonDatum As Date
		Get
			Return Row("VonDatum")
		End Get
	End Property
	Public ReadOnly Property BisDatum As Date
		Get
			Return Row("BisDatum")
		End Get
	End Property
	Public ReadOnly Property Monat As String
		Get
			' MonthName takes 1 to 12 and returns the current culture's full month name, so 3
			' gives the third month's name; values outside that range throw ArgumentException.
			Return MonthName(Row("Monat"))
		End Get
	End Property
	Public ReadOnly Property VonDatum_VorJahr As Date
		Get
			Return Row("VonDatum_VorJahr")
		End Get
	End Property
	Public ReadOnly Property BisDatum_VorJahr As Date
		Get
			Return Row("BisDatum_VorJahr")
		End Get
	End Property
	Public ReadOnly Property Monat_VorJahr As String
		Get
			Return MonthName(Row("Monat_VorJahr"))
		End Get
	End Property
	Sub New(ByRef R As DataRow)
		MyBase.New(R)
		Row = R
	End Sub
End Class

Public Class Statistik_WochenTag_Jahr_Row
	Inherits Statistik_WochenTag_Row_Definition
	Public ReadOnly Property VonDatum As Date
		Get
			Return Row("VonDatum")
		End Get
	End Property
	Public ReadOnly Property BisDatum As Date
		Get
			Return Row("BisDatum")
		End Get
	End Property
	Public ReadOnly Property Jahr As Integer
		Get
			' Implicit conversion to Integer; a DBNull value throws InvalidCastException.
			Return Row("Jahr")
		End Get
	End Property
	Public ReadOnly Property VonDatum_VorJahr As Date
		Get
			Return Row("VonDatum_VorJahr")
		End Get
	End Property
	Public ReadOnly Property BisDatum_VorJahr As Date
		Get
			Return Row("BisDatum_VorJahr")
		End Get
	End Property
	Public ReadOnly Property Jahr_VorJahr As Integer
		Get
			Return Row("Jahr_VorJahr")
		End Get
	End Property
	Sub New(ByRef R As DataRow)
		MyBase.New(R)
		Row = R
	End Sub
End Class

Public Class clsDaten_Statistik_Jahr
	''' <summary>
	''' Initialisers run once per instance, giving a range from six months before the construction
	''' day up to that day; DateAdd clamps to the target month's last day, so a 31st lands on the
	''' 30th of a 30-day month.
	''' </summary>
	Public Property VonDatum As Date = DateAdd(DateInterval.Month, -6, Now.Date)
	Public Property BisDatum As Date = Now.Date
	''' <summary>
	''' Lesen does not read this property; its parameter of the same name shadows it, and that value
	''' is what reaches Storeds.
	''' </summary>
	Public Property UmsatzArt As Storeds.eUmsatzArt

	''' <summary>
	''' Set after the first Lesen so the collection handler is attached only once, however often
	''' Lesen runs.
	''' </summary>
	Private HandlerGesetzt As Boolean

	Private dt As DataTable

	Public Event CollectionChanged As Specialized.NotifyCollectionChangedEventHandler

	Private objCol As New ObjectModel.ObservableCollection(Of Statistik_WochenTag_Jahr_Row)

	Public ReadOnly Property Rows As ObjectModel.ObservableCollection(Of Statistik_WochenTag_Jahr_Row)
		Get
			' Always the same collection instance, so a view bound once keeps receiving the
			' changes made by later Lesen calls.
			Return objCol
		End Get
	End Property

	Public Sub Lesen(UmsatzArt As Storeds.eUmsatzArt)
		Dim sp As New Storeds
		sp.VonDatum = Me.VonDatum
		sp.BisDatum = Me.BisDatum
		sp.UmsatzArt = UmsatzArt
		dt = Nothing
		' Fetched before the collection is cleared, so if this call throws, Rows still holds the
		' previous result.
		dt = sp.Get_JahresDaten
		' Clear raises a Reset notification and each Add its own Add notification, which bound
		' views apply one by one.
		objCol.Clear()
		Dim R As DataRow
		For Each R In dt.Rows
			objCol.Add(New Statistik_WochenTag_Jahr_Row(R))
		Next
		' Attached only after the first fill, so the handler sees none of the first load's changes
		' but every Clear and Add of later loads.
		If Not HandlerGesetzt Then
			AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
			HandlerGesetzt = True
		End If
	End Sub

	Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
		If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
		ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
		End If
	End Sub
End Class

Public Class clsDaten_Statistik_Monat
	Public Property VonDatum As Date = DateAdd(DateInterval.Month, -6, Now.Date)
	Public Property BisDatum As Date = Now.Date
	''' <summary>
	''' Passed to Storeds together with the date range on each Lesen.
	''' </summary>
	Public Property BisAktTag As Boolean = False
	Public Property UmsatzArt As Storeds.eUmsatzArt

	Private HandlerGesetzt As Boolean

	Private dt As DataTable

	Public Event CollectionChanged As Specialized.NotifyCollectionChangedEventHandler

	Private objCol As New ObjectModel.ObservableCollection(Of Statistik_WochenTag_Monat_Row)

	Public ReadOnly Property Rows As ObjectModel.ObservableCollection(Of Statistik_WochenTag_Monat_Row)
		Get
			Return objCol
		End Get
	End Property

	''' <summary>
	''' As in the year class, the UmsatzArt parameter shadows the property, and only the parameter
	''' is handed to Storeds.
	''' </summary>
	Public Sub Lesen(UmsatzArt As Storeds.eUmsatzArt)
		Dim sp As New Storeds
		sp.VonDatum = Me.VonDatum
		sp.BisDatum = Me.BisDatum
		sp.UmsatzArt = UmsatzArt
		sp.BisAktTag = BisAktTag
		dt = Nothing
		' Fetched before clearing, so a failing call leaves the previous month rows in place.
		dt = sp.Get_MonatsDaten
		objCol.Clear()
		Dim R As DataRow
		For Each R In dt.Rows
			objCol.Add(New Statistik_WochenTag_Monat_Row(R))
		Next
		If Not HandlerGesetzt Then
			AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
			HandlerGesetzt = True
		End If
	End Sub

	Private Sub ItemsCollectionChanged(sender As Object, e As Specialized.NotifyCollectionChangedEventArgs)
		If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
		ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
		End If
	End Sub
End Class
