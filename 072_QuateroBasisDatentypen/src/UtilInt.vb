''' <summary>
''' Helferklasse für Integer-Funktionen
''' </summary>
Public Class UtilInt

    ''' <summary>
    ''' Wandelt sicher in Integer; Nothing, DBNull, Text ohne Zahl und Werte außerhalb des
    ''' Integer-Bereichs ergeben 0. CInt rundet Hälften auf gerade: 2.5 ergibt 2.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object) As Integer
        Return NZ(value, 0)
    End Function

    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As Integer
        Try
            If value Is Nothing OrElse IsDBNull(value) OrElse Not IsNumeric(value) Then Return CInt(DefaultValue)
            Return CInt(value)
        Catch ex As Exception
            Return CInt(DefaultValue)
        End Try
    End Function

    Public Shared Function Convert(ByVal value As Object) As Integer
        Return NZ(value)
    End Function

    Public Shared Function Convert(ByVal value As Object, ByVal DefaultValue As Integer) As Integer
        Return NZ(value, DefaultValue)
    End Function

    ''' <summary>
    ''' True für Nothing, DBNull, Text ohne Zahl und 0. Der Wert wird nicht gerundet: 0.4 ist
    ''' nicht leer.
    ''' </summary>
    Public Shared Function NumLeer(ByVal value As Object) As Boolean
        Return UtilDouble.NumLeer(value)
    End Function

    ''' <summary>
    ''' Liest Anzahl Bits ab Bitposition Pos (1 = niedrigstes Bit) aus Wert; True, wenn eines
    ''' davon gesetzt ist.
    ''' </summary>
    Public Shared Function GetBit(ByVal Pos As Integer, ByVal Wert As Integer, ByVal Anzahl As Integer) As Boolean
        Return (Wert And BitMaske(Pos, Anzahl)) <> 0
    End Function

    ''' <summary>
    ''' Setzt (Value = True) oder löscht Anzahl Bits ab Bitposition Pos (1 = niedrigstes Bit) in
    ''' Wert und gibt das Ergebnis zurück.
    ''' </summary>
    Public Shared Function SetBit(ByVal Pos As Integer, ByVal Value As Boolean, ByVal Wert As Integer, ByVal Anzahl As Integer) As Integer
        If Value Then Return Wert Or BitMaske(Pos, Anzahl)
        Return Wert And Not BitMaske(Pos, Anzahl)
    End Function

    Private Shared Function BitMaske(ByVal Pos As Integer, ByVal Anzahl As Integer) As Integer
        Return ((1 << Anzahl) - 1) << (Pos - 1)
    End Function
End Class
