''' <summary>
''' A grid cell editor for order numbers. While its text is Dirty (typed and not yet taken over),
''' Up and Down belong to its own suggestion list, not to the grid's row navigation.
''' </summary>
Public Interface IBestellnummerEingabeBox
    ReadOnly Property Dirty As Boolean
End Interface
