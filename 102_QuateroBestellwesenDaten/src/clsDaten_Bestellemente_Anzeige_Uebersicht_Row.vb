' Provides an overview of the order positions for one head number: per-row rest and total values,
' plus four aggregate sums for data binding. The list class loads the rows through the adapter and
' wraps each one in a row object that points back to it. Sums are recalculated on every read of
' their properties. SummenAktualisieren raises PropertyChanged for all four so bound views read
' them again. The delivered quantity comes from clsDaten_BestellWarenEin, not from the rows.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Linq
Imports System.Runtime.CompilerServices
Imports Quatero.Basis.Datentypen
Imports Quatero.Warenkorb.Daten

Public Class clsDaten_Bestellemente_Anzeige_Uebersicht_Row
   Inherits clsDaten_BestellElemente_Row_Definition

   Public objclsDaten_BestellElemente_Anzeige_Uebersicht As clsDaten_Bestellemente_Anzeige_Uebersicht

   ''' <summary>
   ''' Needed minus ordered pieces, e.g. Stueck 10 and Stueck_Bestellt 6 give 4; 0 when no row is
   ''' attached.
   ''' </summary>
   Public ReadOnly Property Rest As Double
      Get
         If Row IsNot Nothing Then
            Return UtilDouble.NZ(Row.Stueck) - UtilDouble.NZ(Row.Stueck_Bestellt)
         End If
         Return 0
      End Get
   End Property

   ''' <summary>
   ''' Purchase price times ordered pieces, e.g. Ek 2.5 and 4 pieces give 10.
   ''' </summary>
   Public ReadOnly Property Gesamt As Double
      Get
         If Row IsNot Nothing Then
            Return UtilDouble.NZ(Row.Ek) * UtilDouble.NZ(Row.Stueck_Bestellt)
         End If
         Return 0
      End Get
   End Property

   Sub New(ByVal R As BestellElemente.BestellElementeRow, objclsDaten_BestellElemente_Anzeige_Uebersicht As clsDaten_Bestellemente_Anzeige_Uebersicht)
      ' The base receives Nothing as its second argument, so these rows carry no table adapter.
      MyBase.New(R, Nothing)
      Row = R
      Me.objclsDaten_BestellElemente_Anzeige_Uebersicht = objclsDaten_BestellElemente_Anzeige_Uebersicht
   End Sub

   Sub New()
      ' Without a row, Rest and Gesamt both return 0.
      MyClass.New(Nothing, Nothing)
   End Sub
   

End Class

Public Class clsDaten_Bestellemente_Anzeige_Uebersicht
   Implements INotifyPropertyChanged
   Dim cstrPosNrFormat As String = "0000"
   Public Property KopfNummer As String

   Public Property LaufendeNummer As Integer

   Public Property PositionsNummer_Besetzen As Boolean

   Public Property ID As Integer

   Public objclsUIPositionsBearbeitung


   Private m_objTableAdapter As BestellElementeTableAdapters.BestellElementeTableAdapter
   Private Property objTableAdapter As BestellElementeTableAdapters.BestellElementeTableAdapter
      Get
         If m_objTableAdapter Is Nothing Then m_objTableAdapter = New Quatero.Bestellwesen.Daten.BestellElementeTableAdapters.BestellElementeTableAdapter
         Return m_objTableAdapter
      End Get
      Set(ByVal value As BestellElementeTableAdapters.BestellElementeTableAdapter)
         m_objTableAdapter = value
      End Set
   End Property
   Private dt As BestellElemente.BestellElementeDataTable
   Private Property HandlerGesetzt As Boolean

   Dim objCol As New ObservableCollection(Of clsDaten_Bestellemente_Anzeige_Uebersicht_Row)

   Public ReadOnly Property Rows As ObservableCollection(Of clsDaten_Bestellemente_Anzeige_Uebersicht_Row)
      Get
         Return objCol
      End Get
   End Property

   ''' <summary>
   ''' Held late-bound: AktZeile indexes it and reads Count, so it must be a list-like selection.
   ''' </summary>
   Private m_SelectedItemList As Object

   Public Property SelectedItemList() As Object
      Get
         Return m_SelectedItemList
      End Get
      Set(ByVal value As Object)
         m_SelectedItemList = value
      End Set
   End Property
   Public Property AktZeile() As clsDaten_Bestellemente_Anzeige_Uebersicht_Row
      Get
         ' Returns the first selected entry, or Nothing when the selection is empty or that entry
         ' is another type. The setter replaces entry 0 of the selection.
         If SelectedItemList IsNot Nothing AndAlso SelectedItemList.Count > 0 Then
            Return TryCast(SelectedItemList(0), clsDaten_Bestellemente_Anzeige_Uebersicht_Row)
         End If
         Return Nothing
      End Get
      Set(ByVal value As clsDaten_Bestellemente_Anzeige_Uebersicht_Row)
         SelectedItemList(0) = value
      End Set
   End Property

   ''' <summary>
   ''' Raises change notifications for the four sum properties so bindings recompute them after row
   ''' values change.
   ''' </summary>
   Public Sub SummenAktualisieren()
      PropertyChanged("Summe_Menge_Bestellt")
      PropertyChanged("Summe_Menge_Benötigt")
      PropertyChanged("Summe_Menge_Geliefert")
      PropertyChanged("Summe_Betrag")
   End Sub
   ''' <summary>
   ''' A single instance that each GetMengeGeliefert call reuses after overwriting its KopfNummer.
   ''' </summary>
   Dim objWarenEin As New clsDaten_BestellWarenEin

   Private objclsUIMain As Object

   Public ReadOnly Property Summe_Menge_Geliefert As Double
      Get
         Return GetMengeGeliefert()
      End Get
   End Property

   Public ReadOnly Property Summe_Menge_Bestellt As Double
      Get
         Return GetMengeBestellt()
      End Get
   End Property

   Public ReadOnly Property Summe_Menge_Benötigt As Double
      Get
         Return GetMengeBenötigt()
      End Get
   End Property


   Public ReadOnly Property Summe_Betrag As Double
      Get
         Return GetSummeBetrag()
      End Get
   End Property


   Private Function GetMengeGeliefert() As Double
      Dim Wert As Double = 0
      If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
         ' All rows share one head number, so the first row supplies it; an empty list yields 0.
         objWarenEin.KopfNummer = objCol(0).KopfNummer
         Wert = objWarenEin.Get_SummeGelieferteMenge
      End If
      Return UtilDouble.NZ(Wert, 0)
   End Function

   ''' <summary>
   ''' Only rows with Bestellen set count, e.g. ordered rows of 3 and 2 pieces plus one unflagged
   ''' row of 5 give 5.
   ''' </summary>
   Private Function GetMengeBestellt() As Double
      Dim Wert As Double = 0
      If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
         For Each oBe As clsDaten_Bestellemente_Anzeige_Uebersicht_Row In objCol
            If oBe.Bestellen = True Then
               Wert += UtilDouble.NZ(oBe.Stueck_Bestellt)
            End If
         Next
      End If
      Return UtilDouble.NZ(Wert, 0)
   End Function
   ''' <summary>
   ''' Sums Stueck over all rows, regardless of Bestellen.
   ''' </summary>
   Private Function GetMengeBenötigt() As Double
      Dim Wert As Double = 0
      If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
         For Each oBe As clsDaten_Bestellemente_Anzeige_Uebersicht_Row In objCol
            Wert += UtilDouble.NZ(oBe.Stueck)
         Next
      End If
      Return UtilDouble.NZ(Wert, 0)
   End Function
   ''' <summary>
   ''' Ordered rows only, e.g. 3 pieces at 2.0 ordered and 5 at 1.0 not ordered give 6.
   ''' </summary>
   Private Function GetSummeBetrag() As Double
      Dim Wert As Double = 0
      If objCol IsNot Nothing AndAlso objCol.Count > 0 Then
         For Each oBe As clsDaten_Bestellemente_Anzeige_Uebersicht_Row In objCol
            If oBe.Bestellen = True Then
               Wert += UtilDouble.NZ(oBe.Stueck_Bestellt) * UtilDouble.NZ(oBe.Ek)
            End If
         Next
      End If
      Return UtilDouble.NZ(Wert, 0)
   End Function


   ''' <summary>
   ''' Rebuilds the list but raises no notifications, so callers must call SummenAktualisieren
   ''' afterwards for bound sums to refresh.
   ''' </summary>
   Public Sub Get_Bestellungen_Elemente()
      dt = Nothing
      dt = objTableAdapter.Get_Daten_BY_Nummer(KopfNummer)
      objCol.Clear()
      For Each Row As BestellElemente.BestellElementeRow In dt.Rows
         objCol.Add(New clsDaten_Bestellemente_Anzeige_Uebersicht_Row(Row, Me))
      Next

   End Sub
   Sub New()
   End Sub

   Sub New(ByVal KopfNummer As String)
      Me.KopfNummer = KopfNummer
      Get_Bestellungen_Elemente()
   End Sub

   Sub New(ByVal KopfNummer As String, objclsUIMain As Object)
      Me.KopfNummer = KopfNummer
      ' Loads the positions before the UI object is stored, so it is not yet set while loading.
      Get_Bestellungen_Elemente()
      Me.objclsUIMain = objclsUIMain
   End Sub

   ''' <summary>
   ''' The interface event is private under another name; PropertyChanged below is the public way to
   ''' raise it.
   ''' </summary>
   Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

   Public Sub PropertyChanged(ByVal Name As String)
      RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
   End Sub


End Class
