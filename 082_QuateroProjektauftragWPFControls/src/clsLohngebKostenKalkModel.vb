' Backs the dialog for calculating wage-bound costs. It loads the whole Auftrag_LohngebKosten
' table once and recalculates the first row whenever any column changes. It then raises change
' notification for AktRow so bindings refresh. The OK command writes all pending table changes
' back through a new table adapter and sets DialogOKGewählt, while the other command only clears
' that flag. The caller reads DialogOKGewählt and AktRow after the dialog closes.
Imports System.Collections.ObjectModel
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_LohngebKosten
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_LohngebKostenTableAdapters
Imports System.ComponentModel

''' <summary>
''' BasisModel für das Kalkulationsformular
''' </summary>
Public Class clsLohngebKostenKalkModel
    Implements INotifyPropertyChanged

    Private objCmdOk As New UiDelegateCommand(AddressOf Exec_CmdOk)
    Private objCmdZurueck As New UiDelegateCommand(AddressOf Exec_CmdZurueck)

    Public ReadOnly Property CmdOK() As UiDelegateCommand
        Get
            Return objCmdOk
        End Get
    End Property

    ''' <summary>
    ''' Saves every added, changed or deleted row of the loaded table in one adapter call, then
    ''' marks the dialog as confirmed; if the update throws, the flag is not set.
    ''' </summary>
    Private Sub Exec_CmdOk()
        Dim objAdapter As New Auftrag_LohngebKostenTableAdapter

        objAdapter.Update(objLohnGebKostenDT)
        Me.DialogOKGewählt = True
    End Sub

    Public ReadOnly Property CmdZurueck() As UiDelegateCommand
        Get
            Return objCmdZurueck
        End Get
    End Property

    Private Sub Exec_CmdZurueck()
        Me.DialogOKGewählt = False
    End Sub

    Public Property DialogOKGewählt As Boolean

    Private objLohnGebKostenDT As Auftrag_LohngebKostenDataTable

    ''' <summary>
    ''' The table is loaded lazily on first access, and the ColumnChanged handler is attached only
    ''' then, so it is attached once per model.
    ''' </summary>
    Public ReadOnly Property LohngebKostenTable() As Auftrag_LohngebKostenDataTable
        Get
            If objLohnGebKostenDT Is Nothing Then
                Dim objAdapter As New Auftrag_LohngebKostenTableAdapter
                objLohnGebKostenDT = objAdapter.GetData
                AddHandler objLohnGebKostenDT.ColumnChanged, AddressOf ColumnChangedEvent
            End If
            Return objLohnGebKostenDT
        End Get
    End Property


    ''' <summary>
    ''' Reentrancy guard for ColumnChangedEvent.
    ''' </summary>
    Private blnH As Boolean

    ''' <summary>
    ''' A change to any column in any row recalculates AktRow, which is always the first row. While
    ''' the recalculation runs, blnH is set, so any column changes made during it raise
    ''' ColumnChanged again but return at once instead of recursing.
    ''' </summary>
    Private Sub ColumnChangedEvent(sender As Object, e As DataColumnChangeEventArgs)
        If Not blnH Then
            blnH = True
            'Es gibt eine geänderte Zeile in der Tabelle
            Me.AktRow.LohngebundeneKostenNeuBerechnen()
            Me.PropertyChanged("AktRow")

            blnH = False
        End If
    End Sub


    Private objLohngebKostenRows As ObservableCollection(Of clsLohngebKostenRow)

    ''' <summary>
    ''' Built once, on first access, by wrapping each row present in the table at that moment; rows
    ''' added to the table later do not appear here.
    ''' </summary>
    Public ReadOnly Property LohngebKostenRows() As ObservableCollection(Of clsLohngebKostenRow)
        Get
            If objLohngebKostenRows Is Nothing Then
                objLohngebKostenRows = New ObservableCollection(Of clsLohngebKostenRow)
                For Each row As Auftrag_LohngebKostenRow In Me.LohngebKostenTable.Rows
                    objLohngebKostenRows.Add(New clsLohngebKostenRow(row))
                Next
            End If
            Return objLohngebKostenRows
        End Get
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Always the table's first row, so the table must hold at least one row or indexing Rows(0)
    ''' throws.
    ''' </summary>
    Public ReadOnly Property AktRow As Auftrag_LohngebKostenRow
        Get
            Return DirectCast(Me.LohngebKostenTable.Rows(0), Auftrag_LohngebKostenRow)
        End Get
    End Property

    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Public so code outside the class can raise PropertyChanged for any property name through the
    ''' private event.
    ''' </summary>
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


End Class

''' <summary>
''' Kapselt eine Zeile für die Anzeige
''' </summary>
Public Class clsLohngebKostenRow
    Private objRow As Auftrag_LohngebKostenRow

    Public ReadOnly Property Row As Auftrag_LohngebKostenRow
        Get
            Return objRow
        End Get
    End Property

    Public Sub New(ByVal R As Auftrag_LohngebKostenRow)
        objRow = R
    End Sub

End Class
