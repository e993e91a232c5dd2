' Holds the filter values that the closing queries share: register range, cashier, date range,
' cost-centre range, ledger account and payment type, which defaults to all.
Option Strict On
Public Class Berechnungen_Parameter
    Public Property KassenNr As Integer
    Public Property Kassierer As Integer
    Public Property Von_Datum As Date
    Public Property Bis_Datum As Date
    Dim m_Bis_KassenNr As Integer
    Public Property Bis_KassenNr As Integer
        Get
            ' A value below 1 means the upper bound is unset, so the range ends at KassenNr; for
            ' example, KassenNr 3 with no upper bound gives registers 3 to 3.
            If m_Bis_KassenNr < 1 Then
                Return KassenNr
            Else
                Return m_Bis_KassenNr
            End If
        End Get
        Set(value As Integer)
            m_Bis_KassenNr = value
        End Set
    End Property
    Public Property Von_KostenStelle As String
    Public Property Bis_KostenStelle As String
    Public Property Von_Fibu_Konto As String
    Public Property ZahlungsArt As Vorgabewerte.eZahlungsArten = Vorgabewerte.eZahlungsArten.Alle
End Class
