''' <summary>
''' Holds one due-date record for a tree node (BaumID) and writes it as a new row of
''' KD_Fälligkeiten, while KDFälligkeitCollection groups such records keyed by FälligkeitsID. The
''' provider fills these objects from query rows and calls Anlegen on each one when copying due
''' dates to a node. GetIntervallBezeichnung turns the stored interval code into display text.
''' </summary>
Public Class KDFälligkeit
    Public Property FälligkeitsID As Integer
    Public Property BaumID As Integer
    Public Property VertragsID As Integer
    Public Property ZeilenNr As Integer
    Public Property Bezeichnung As String
    Public Property Fälligkeit As Date
    Public Property Intervall As Byte
    Public Property Wartung As Boolean
    Public Property Rechnung As Boolean

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Inserts every property except FälligkeitsID, which is neither sent nor updated on the object
    ''' afterwards, so a freshly inserted instance still carries whatever ID it had before.
    ''' </summary>
    Public Sub Anlegen()
        Dim objInsert As New Quatero.Basis.Datenbank.SqlShortInsert("KD_Fälligkeiten")
        objInsert.AddFeldWithValue("BaumID", BaumID)
        objInsert.AddFeldWithValue("VertragsID", VertragsID)
        objInsert.AddFeldWithValue("ZeilenNr", ZeilenNr)
        objInsert.AddFeldWithValue("Bezeichnung", Bezeichnung)
        ' 1 January 1900 is passed as the NZ fallback, the same value the provider passes when
        ' reading this column back.
        objInsert.AddFeldWithValue("Fälligkeit", Quatero.Basis.Datentypen.UtilDate.NZ(Fälligkeit, DateSerial(1900, 1, 1)))
        objInsert.AddFeldWithValue("Intervall", Intervall)
        objInsert.AddFeldWithValue("Wartung", Wartung)
        objInsert.AddFeldWithValue("Rechnung", Rechnung)
        objInsert.Execute()
    End Sub

    ''' <summary>
    ''' Maps the interval code to its German label; 0 and any code above 36 (Intervall is a Byte, so
    ''' it can reach 255) return an empty string. For example, 20 gives "2 monatlich" and 34 gives
    ''' "4 wöchentlich". The codes are not ordered by period length, so comparing two codes
    ''' numerically says nothing about which interval is shorter.
    ''' </summary>
    Public Function GetIntervallBezeichnung() As String
        If Intervall > 0 Then

            Select Case Intervall
                Case 1
                    Return "wöchentlich"
                Case 2
                    Return "monatlich"
                Case 3
                    Return "quartalsweise"
                Case 4
                    Return "halbjährlich"
                Case 5
                    Return "jährlich"
                Case 6
                    Return "unregelmäßig"
                Case 7
                    Return "5 jährlich"
                Case 8
                    Return "2 jährlich"
                Case 9
                    Return "3 jährlich"
                Case 10
                    Return "6 jährlich"
                Case 11
                    Return "6 wöchentlich"
                Case 12
                    Return "10 jährlich"
                Case 13
                    Return "2 wöchentlich"
                Case 14
                    Return "3 wöchentlich"
                Case 15
                    Return "5 wöchentlich"
                Case 16
                    Return "7 wöchentlich"
                Case 17
                    Return "9 wöchentlich"
                Case 18
                    Return "10 wöchentlich"
                Case 19
                    Return "11 wöchentlich"
                Case 20
                    Return "2 monatlich"
                Case 21
                    Return "4 monatlich"
                Case 22
                    Return "5 monatlich"
                Case 23
                    Return "7 monatlich"
                Case 24
                    Return "8 monatlich"
                Case 25
                    Return "9 monatlich"
                Case 26
                    Return "10 monatlich"
                Case 27
                    Return "11 monatlich"
                Case 28
                    Return "15 monatlich"
                Case 29
                    Return "18 monatlich"
                Case 30
                    Return "4 jährlich"
                Case 31
                    Return "7 jährlich"
                Case 32
                    Return "8 jährlich"
                Case 33
                    Return "9 jährlich"
                Case 34
                    Return "4 wöchentlich"
                Case 35
                    Return "8 wöchentlich"
                Case 36
                    Return "12 wöchentlich"

            End Select

        End If
        Return ""
    End Function

End Class

''' <summary>
''' Looks items up by FälligkeitsID; because KeyedCollection.Add throws on a duplicate key, two
''' records with the same ID cannot be held together, for example two unsaved ones both still at 0.
''' </summary>
Public Class KDFälligkeitCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of Integer, KDFälligkeit)
    Protected Overrides Function GetKeyForItem(ByVal item As KDFälligkeit) As Integer
        Return item.FälligkeitsID
    End Function
End Class
