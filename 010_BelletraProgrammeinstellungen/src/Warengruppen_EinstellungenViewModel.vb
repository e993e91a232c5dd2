' Supplies the product-group settings view. It loads all product groups into a collection of
' simple Warengruppe/Bezeichnung objects for selection. It also holds a selected system value that
' decides whether the default field is shown, a flag for index-based assignment, and a Loading
' flag that starts True until the view clears it.
Imports LiBraS.Artikel.Datenzugriff.tblWarengruppen
Imports LiBraS.Artikel.Datenzugriff.tblWarengruppenTableAdapters
Imports Quatero.Basis.WPF

Public Class Warengruppen_EinstellungenViewModel : Inherits ViewModelNotifyPropertyChanged

    Private objWarengruppenAdapter As WarengruppenTableAdapter
    Private dtWarengruppenTable As WarengruppenDataTable
    Private _Warengruppen_ZuweisungMitIndex As Boolean
    Private _WarGrSystemSelectedValue As Integer
    Private _WarengruppenList As WarengruppenCollection
    ''' <summary>
    ''' It starts True and is set to False by the view's Loaded handler. The setter stores the value
    ''' without any notification.
    ''' </summary>
    Private _Loading As Boolean = True

    Public Sub New()
        If objWarengruppenAdapter Is Nothing Then objWarengruppenAdapter = New WarengruppenTableAdapter
        dtWarengruppenTable = objWarengruppenAdapter.GetData

        Dim row_Temp As WarengruppenRow

        Dim WarengruppenList_Temp As New WarengruppenCollection

        ' The loop variable is declared outside the loop as WarengruppenRow, so each row from Rows
        ' is cast to that type.
        For Each row_Temp In dtWarengruppenTable.Rows
            Dim wgTemp As New WarengruppenObjekt With {
                .Warengruppe = row_Temp.Warengruppe,
                .Bezeichnung = row_Temp.Bezeichnung
            }

            WarengruppenList_Temp.Add(wgTemp)
        Next

        ' The collection is filled completely before assignment, so bindings receive a single
        ' change notification.
        WarengruppenList = WarengruppenList_Temp

    End Sub

    Public Property WarGrSystemSelectedValue As Integer
        Get
            Return _WarGrSystemSelectedValue
        End Get
        Set(value As Integer)
            If Object.Equals(_WarGrSystemSelectedValue, value) Then Return
            SetAndNotify(_WarGrSystemSelectedValue, value, Function() WarGrSystemSelectedValue)

            ' The refresh runs only after a real change, because equal values return earlier.
            ToggleWarGrDefaultVisible()

        End Set
    End Property

    Public Property Loading As Boolean
        Get
            Return _Loading
        End Get
        Set(value As Boolean)
            _Loading = value
        End Set
    End Property

    Public Property WarengruppenList As WarengruppenCollection
        Get
            Return _WarengruppenList
        End Get
        Set(value As WarengruppenCollection)
            If _WarengruppenList Is value Then Return
            SetAndNotify(_WarengruppenList, value, Function() WarengruppenList)
        End Set
    End Property

    Public Sub ToggleWarGrDefaultVisible()
        Me.Notify(Function() WarGrDefaultVisble)
    End Sub

    Public ReadOnly Property WarGrDefaultVisble As Visibility
        Get
            ' Only 12 and 13 show the default field. Any other value, including the initial 0,
            ' gives Hidden, which keeps the layout space.
            If WarGrSystemSelectedValue = 13 Or WarGrSystemSelectedValue = 12 Then
                Return Visibility.Visible
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property


    Public Property Warengruppen_ZuweisungMitIndex As Boolean
        Get
            Return _Warengruppen_ZuweisungMitIndex
        End Get
        Set(value As Boolean)
            If Object.Equals(_Warengruppen_ZuweisungMitIndex, value) Then Return
            SetAndNotify(_Warengruppen_ZuweisungMitIndex, value, Function() Warengruppen_ZuweisungMitIndex)
        End Set
    End Property


End Class
