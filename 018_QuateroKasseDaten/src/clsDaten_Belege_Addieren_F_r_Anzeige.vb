' Collects receipts so their payment amounts can be added up. Get_Belege_ZumAddieren loads
' receipts from the KassenBelege adapter, and Get_Belege_DB2_ZumAddieren loads rows from a second
' database into a separate collection. Each wrapper is given a reference to this object.
' GetSummeMarkierterBelege totals the marked entries of both collections and stores the total in
' SummeDerMarkiertenBelege. When a main form was passed to the constructor, it also pushes the
' total to that form.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Public Class clsDaten_Belege_Addieren_Für_Anzeige

    Public Property KassenNr As Integer
    Public Property BelegNr As Integer = 0
    Public Property AlleKassen As Boolean = False

    Public objBelegeTableAdapter As KassenBelegeTableAdapters.KassenBelegeTableAdapter
    Private objColBelege As New ObservableCollection(Of clsDaten_Belege_Addieren_Row)
    ''' <summary>
    ''' Holds wrappers for rows from the second database; they are kept apart from objColBelege but
    ''' counted in the same total.
    ''' </summary>
    Private objColBelege_DB2 As New ObservableCollection(Of clsDaten_Belege_DB2_Addieren_Row)
    Private dtBelege As KassenBelege.KassenBelegeDataTable
    ''' <summary>
    ''' Untyped because its rows come from BelleTraSpezial rather than the typed KassenBelege
    ''' dataset.
    ''' </summary>
    Private dtBelege_DB2 As DataTable

    ''' <summary>
    ''' Shared by both loaders, so the handler is attached to objColBelege only once, whichever
    ''' loader runs first.
    ''' </summary>
    Private Property BelegeHandlerGesetzt() As Boolean
    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Belege_Addieren_Row)
        Get
            Return Me.objColBelege
        End Get
    End Property

    Public ReadOnly Property Rows_DB2() As ObservableCollection(Of clsDaten_Belege_DB2_Addieren_Row)
        Get
            Return Me.objColBelege_DB2
        End Get
    End Property



    Private Sub TableAdapterSetzen_Belege()

        If objBelegeTableAdapter Is Nothing Then
            objBelegeTableAdapter = New KassenBelegeTableAdapters.KassenBelegeTableAdapter
        End If


    End Sub

    Public Sub Get_Belege_DB2_ZumAddieren()


        TableAdapterSetzen_Belege()


        dtBelege_DB2 = Nothing
        ' The call may return Nothing; the collection then stays empty after the Clear.
        dtBelege_DB2 = BelleTraSpezial.GetBelegeFromZweiteDB()
        objColBelege_DB2.Clear()
        If Not dtBelege_DB2 Is Nothing Then
            For Each BelegeRow As DataRow In dtBelege_DB2.Rows
                objColBelege_DB2.Add(New clsDaten_Belege_DB2_Addieren_Row(BelegeRow, Me))
            Next
        End If

        If BelegeHandlerGesetzt = False Then
            AddHandler objColBelege.CollectionChanged, AddressOf ItemsCollectionChanged
            BelegeHandlerGesetzt = True
        End If
    End Sub

    Public Sub Get_Belege_ZumAddieren()

        TableAdapterSetzen_Belege()

        dtBelege = Nothing

        Dim abfrage As New Abfragen

        'Hier checken, ob Kassenübergreifen   OK


        If AlleKassen = True Then
            ' -1 is passed as the register number when receipts from all registers are requested.
            dtBelege = objBelegeTableAdapter.Get_BelegeZumAddieren(-1)
        Else
            dtBelege = objBelegeTableAdapter.Get_BelegeZumAddieren(Me.KassenNr)
        End If

        objColBelege.Clear()

        For Each BelegeRow As KassenBelege.KassenBelegeRow In dtBelege.Rows
            ' Me is passed so that each row wrapper keeps a reference to this collection object.
            objColBelege.Add(New clsDaten_Belege_Addieren_Row(BelegeRow, Me))
        Next
        If BelegeHandlerGesetzt = False Then
            AddHandler objColBelege.CollectionChanged, AddressOf ItemsCollectionChanged
            BelegeHandlerGesetzt = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the full Double total, while GetSummeMarkierterBelege returns it as an Integer.
    ''' </summary>
    Public Property SummeDerMarkiertenBelege As Double = 0

    ''' <summary>
    ''' Example: marked amounts 10.5 and 4.25 plus an unmarked 3 give 14.75 in the property; the
    ''' returned Integer is converted with VB rounding, giving 15. Each amount has nulls mapped to 0
    ''' by NZ and is passed through SetNachkomma with 2 before it is added.
    ''' </summary>
    Function GetSummeMarkierterBelege() As Integer


        SummeDerMarkiertenBelege = 0

        For Each objBeleg As clsDaten_Belege_Addieren_Row In objColBelege
            If objBeleg.Markiert Then
                SummeDerMarkiertenBelege = SummeDerMarkiertenBelege + Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(objBeleg.ZahlungsBetrag), 2)
            End If
        Next

        If Not objColBelege_DB2 Is Nothing Then
            For Each objBeleg As clsDaten_Belege_DB2_Addieren_Row In objColBelege_DB2
                If objBeleg.Markiert Then
                    SummeDerMarkiertenBelege = SummeDerMarkiertenBelege + Quatero.Basis.Datentypen.UtilDouble.SetNachkomma(Quatero.Basis.Datentypen.UtilDouble.NZ(objBeleg.ZahlungsBetrag), 2)
                End If
            Next
        End If

        ' m_objHauptForm is Object-typed, so SummeZahlungsBetrag is resolved late, at run time.
        If Not m_objHauptForm Is Nothing Then

            m_objHauptForm.SummeZahlungsBetrag = SummeDerMarkiertenBelege

        End If

        Return SummeDerMarkiertenBelege



    End Function

    ''' <summary>
    ''' Recomputes the total and pushes it to the main form; the Integer result is discarded.
    ''' </summary>
    Sub BelegAddieren()

        GetSummeMarkierterBelege()

    End Sub

    Private Sub ItemsCollectionChanged(ByVal sender As Object, ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)

    End Sub


    Public Sub New()

        m_objHauptForm = Nothing

    End Sub


    Private Property m_objHauptForm
    ''' <summary>
    ''' The untyped parameter accepts any object; it is stored and used only in
    ''' GetSummeMarkierterBelege.
    ''' </summary>
    Public Sub New(ByVal m_Hauptform)

        m_objHauptForm = m_Hauptform

    End Sub

End Class
