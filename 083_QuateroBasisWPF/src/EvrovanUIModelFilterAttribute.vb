Imports System.Collections.ObjectModel

<AttributeUsage(AttributeTargets.[Property], Inherited:=False, AllowMultiple:=False)> _
Public Class EvrovanUIModelFilterAttribute
    Inherits EvrovanUIModelAttribute

    ''' <summary>
    ''' Defaults are an empty header, a text filter offering every string filter, and editable
    ''' input.
    ''' </summary>
    Public Sub New()
        ColumnHeaderName = ""
        FilterTyp = EvrovanFilterHauptTypen.Text
        FilterMöglichkeit = EvrovanAlleFilter.alleString
        EingabeGesperrt = False
    End Sub

    ''' <summary>
    ''' Lookups by header match the first property found, so properties left at "" all answer a
    ''' lookup for "".
    ''' </summary>
    Public Property ColumnHeaderName() As String

    Public Property FilterTyp() As EvrovanFilterHauptTypen
    Public Property FilterMöglichkeit As EvrovanAlleFilter    'Auswahlbox mit den möglichen Filtern

    ''' <summary>
    ''' false = eingabe möglich bzw.. Auswahlbox (FilterTyp=Text), true= Kein Eintrag in der Textbox möglich (Bei FilterTyp=Datum)
    ''' </summary>
    Public Property EingabeGesperrt As Boolean  'Für Datumsfelder gesetzt(weil man aus den Datumsfeldern 2-3 Filter herausziehen kann)
End Class

Public Class EvrovanUIModelFilterAttributeField
    Inherits EvrovanUIModelFilterAttribute

    Public Property PropertyName As String

    ''' <summary>
    ''' A DataField of Nothing or "" falls back to the property name, e.g. property Kunde with no
    ''' DataField gives "Kunde".
    ''' </summary>
    Public Function GetDataField() As String
        If DataField Is Nothing OrElse String.IsNullOrEmpty(DataField) Then
            Return PropertyName
        Else
            Return DataField
        End If
    End Function
End Class

''' <summary>
''' Keyed by PropertyName with the default case-sensitive comparison. Add throws ArgumentException
''' on a repeated name.
''' </summary>
Public Class EvrovanUIModelFilterAttributeFieldCollection
    Inherits KeyedCollection(Of String, EvrovanUIModelFilterAttributeField)

    Protected Overrides Function GetKeyForItem(item As EvrovanUIModelFilterAttributeField) As String
        Return item.PropertyName
    End Function
End Class
