' Typed observable collections and UI model classes for title search settings and external
' bibliography entries. ExterneBiblioCollection works out the next free sort number from its
' items. Artikel_Externe_BiblioUIModel maps each property to a data field through attributes and
' raises change notification only when a value really changes.
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Public Class TitelSucheCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of TitelSucheObjekt)
End Class

Public Class DatenbankCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of DatenbankObjekt)
End Class

Public Class CoversAbrufenCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of CoversAbrufenObjekt)
End Class

Public Class BiblioTypCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of BiblioTypObjekt)
End Class

Public Class ExterneBiblioCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of Artikel_Externe_BiblioUIModel)


    ''' <summary>
    ''' dataField 0 uses BiblioSortID and 1 uses SortID; with BiblioSortID values 2 and 5 the result
    ''' is 6. An empty collection, or any other dataField, gives 1.
    ''' </summary>
    Public Function GetNewSortID(ByVal dataField As Integer) As Integer

        ' Starting at 0 means that values of 0 or below never raise the maximum, so the result is
        ' at least 1.
        Dim iMax = 0
        For Each Element In Items
            ' Nothing entries are skipped, so they do not break the loop.
            If Element IsNot Nothing Then
                If dataField = 0 Then
                    Dim iAktuell As Integer = Num1(Element.BiblioSortID)
                    If iAktuell > iMax Then
                        iMax = iAktuell
                    End If
                ElseIf dataField = 1 Then
                    Dim iAktuell As Integer = Num1(Element.SortID)
                    If iAktuell > iMax Then
                        iMax = iAktuell
                    End If
                End If
            End If
        Next
        iMax = iMax + 1
        Return iMax


    End Function

End Class

Public Class DatenbankObjekt
    Inherits EvrovanUIModelBase

    Public Property Bezeichnung As String


End Class

Public Class CoversAbrufenObjekt
    Inherits EvrovanUIModelBase

    Public Property Bezeichnung As String

End Class

Public Class BiblioTypObjekt
    Inherits EvrovanUIModelBase

    Public Property ID As Integer

    Public Property Bezeichnung As String


End Class

Public Class Artikel_Externe_BiblioUIModel
    Inherits EvrovanUIModelBase

    Private _ProgID As String
    ''' <summary>
    ''' ProgID, BiblioTyp and BiblioSortID are all marked as primary key and together form the key;
    ''' SortID is a plain field.
    ''' </summary>
    <EvrovanUIModelAttribute(DataField:="ProgID", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False, MaxStringLength:=50)>
    Public Property ProgID As String
        Get
            Return _ProgID
        End Get
        Set(ByVal value As String)
            ' For the Integer properties, Object.Equals compares the boxed values, so assigning an
            ' equal number raises no notification.
            If Not Object.Equals(_ProgID, value) Then
                SetAndNotify(_ProgID, value, Function() Me.ProgID)
            End If
        End Set
    End Property

    Private _BiblioTyp As Integer
    <EvrovanUIModelAttribute(DataField:="BiblioTyp", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False, UniqueField:=False)>
    Public Property BiblioTyp As Integer
        Get
            Return _BiblioTyp
        End Get
        Set(ByVal value As Integer)
            If Not Object.Equals(_BiblioTyp, value) Then
                SetAndNotify(_BiblioTyp, value, Function() Me.BiblioTyp)
            End If
        End Set
    End Property

    Private _BiblioSortID As Integer
    <EvrovanUIModelAttribute(DataField:="BiblioSortID", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property BiblioSortID As Integer
        Get
            Return _BiblioSortID
        End Get
        Set(ByVal value As Integer)
            If Not Object.Equals(_BiblioSortID, value) Then
                SetAndNotify(_BiblioSortID, value, Function() Me.BiblioSortID)
            End If
        End Set
    End Property

    Private _SortID As Integer
    ''' <summary>
    ''' SortID is not part of the key, so GetNewSortID with dataField 1 can number entries
    ''' independently of the key fields.
    ''' </summary>
    <EvrovanUIModelAttribute(DataField:="SortID", NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property SortID As Integer
        Get
            Return _SortID
        End Get
        Set(ByVal value As Integer)
            If Not Object.Equals(_SortID, value) Then
                SetAndNotify(_SortID, value, Function() Me.SortID)
            End If
        End Set
    End Property

End Class
