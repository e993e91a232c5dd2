Imports System.Data.SqlClient
''' <summary>
''' One queued print request of a project order (evrovanDruckengine.AusgabeProjektauftrag): the
''' order, its limits and output options, and the command that prepares its print data.
''' </summary>
Public Class clsProjektZuDrucken

    ''' <summary>A from/to limit; an empty bound leaves that side open.</summary>
    Public Class clsVonBis
        Public Von As String
        Public Bis As String
    End Class

    Public AuftragNr As String
    Public AuftragStatus As Integer
    Public SonstKey As String
    Public DruckDatum As Date
    Public AnzahlExemplare As Integer
    Public LfdNummer As New clsVonBis
    Public NachtragKZ As New clsVonBis
    Public MengeLaufAufmaß As Boolean
    Public AuchOhneAufmaßblatt As Boolean
    Public AufmaßBlattNr As New clsVonBis
    Public MengeLautLieferschein As Boolean
    Public LieferscheinNr As New clsVonBis
    Public Ausgabemodus As clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus
    Public VorlageNr As Integer
    Public Materialbedarf_PaketeAuflösen As Boolean
    Public PosBemerkungenAusgeben As Boolean
    Public AnzeigeLongKey As Integer
    Public MehrereAngeboteMöglich As Boolean
    Public Command As SqlCommand

End Class
