' Defines the item types for choosing a supplier export format. LieferantenauswahlModel carries a
' ZielFormat key and a notifying selection flag. The collection class is the observable list of
' those items, and LieferantenauswahlUIModel maps both ZielFormat and FormatAktiv to data fields.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

''' <summary>
''' This is the item type the selection collection and view model use. FormatAktiv here carries
''' no BelletraUIModel attribute.
''' </summary>
Public Class LieferantenauswahlModel
    Inherits EvrovanUIModelBase
    Public Property FormatAktiv As Boolean

    ''' <summary>
    ''' As the primary key, ZielFormat is what change handlers receive in their key collection.
    ''' </summary>
    <EvrovanUIModel(DataField:="ZielFormat", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property ZielFormat As String

    Private _IsSelected As Boolean
    Public Property IsSelected As Boolean
        Get
            Return _IsSelected
        End Get
        Set(value As Boolean)
            ' SetAndNotify raises PropertyChanged, so a bound control sees selection changes.
            SetAndNotify(_IsSelected, value, Function() Me.IsSelected)
        End Set
    End Property
End Class

Public Class LieferantenauswahlUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of LieferantenauswahlModel)

End Class
Public Class LieferantenauswahlUIModel
    Inherits EvrovanUIModelBase

    <EvrovanUIModel(DataField:="ZielFormat", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property ZielFormat As String

    <EvrovanUIModel(DataField:="FormatAktiv")>
    Public Property FormatAktiv As Boolean

End Class
