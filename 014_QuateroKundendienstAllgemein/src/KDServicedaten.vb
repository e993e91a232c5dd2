' Holds one set of combustion and flue-gas readings for a BaumID and inserts it as a row of
' KD_Meßwerte. A keyed collection indexes such records by MesswerteID. Anlegen writes neither
' MesswerteID nor any value back, so the object keeps its ID after insert.
Imports Quatero.Basis.Datenbank

Public Class KDMesswerte

    Public Property MesswerteID As Integer
    Public Property BaumID As Integer
    Public Property Datum As Date
    Public Property Brennstoff As Byte
    Public Property Raumtemperatur As Double
    Public Property Abgastemperatur As Double
    Public Property Kohlendioxyd As Double
    Public Property Sauerstoff As Double
    Public Property Rußzahl As Byte
    Public Property Kohlenmonoxyd As Double
    Public Property Stickstoffmonoxyd As Double
    Public Property Abgasverlust As Double
    Public Property Wirkungsgrad As Double
    Public Property Bemerkung As String

    Public Sub Anlegen()
        Dim SqlShortInsert As New SqlShortInsert("KD_Meßwerte")
        SqlShortInsert.AddFeldWithValue("BaumID", Me.BaumID)
        ' The date goes through NZ with 1900-01-01 as fallback, while the number fields are
        ' written unchanged.
        SqlShortInsert.AddFeldWithValue("Datum", Quatero.Basis.Datentypen.UtilDate.NZ(Me.Datum, DateSerial(1900, 1, 1)))
        SqlShortInsert.AddFeldWithValue("Brennstoff", Me.Brennstoff)
        SqlShortInsert.AddFeldWithValue("Raumtemperatur", Me.Raumtemperatur)
        SqlShortInsert.AddFeldWithValue("Abgastemperatur", Me.Abgastemperatur)
        SqlShortInsert.AddFeldWithValue("Kohlendioxyd", Me.Kohlendioxyd)
        SqlShortInsert.AddFeldWithValue("Rußzahl", Me.Rußzahl)
        SqlShortInsert.AddFeldWithValue("Kohlenmonoxyd", Me.Kohlenmonoxyd)
        SqlShortInsert.AddFeldWithValue("Sauerstoff", Me.Sauerstoff)
        SqlShortInsert.AddFeldWithValue("Stickstoffmonoxyd", Me.Stickstoffmonoxyd)
        SqlShortInsert.AddFeldWithValue("Abgasverlust", Me.Abgasverlust)
        SqlShortInsert.AddFeldWithValue("Wirkungsgrad", Me.Wirkungsgrad)
        ' A missing remark is written through NZ, and unlike the label fields elsewhere it is not
        ' cut to a length.
        SqlShortInsert.AddFeldWithValue("Bemerkung", Quatero.Basis.Datentypen.UtilString.NZ(Me.Bemerkung))
        SqlShortInsert.Execute()
    End Sub

End Class

Public Class KDMesswerteCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, KDMesswerte)

    ''' <summary>
    ''' KeyedCollection throws ArgumentException on a duplicate key. Objects built for insert all
    ''' keep MesswerteID 0, so only one of them fits in a collection.
    ''' </summary>
    Protected Overrides Function GetKeyForItem(item As KDMesswerte) As Integer
        Return item.MesswerteID
    End Function

End Class
