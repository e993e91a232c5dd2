' Represents one row of the AdressenLogbuch table, identified by LogID, and writes selected fields
' of it back to the database. Each save method runs a SqlShortUpdate on the row whose LogId
' matches and does nothing unless LogID is positive.
Imports Quatero.Basis.Datenbank

Public Class AdrNotiz
    Public Sub New()

    End Sub

    Public Sub New(nLogId As Integer)
        LogID = nLogId
    End Sub

    ''' <summary>
    ''' Writes only WiedervorlageDatum, so other changed properties are not saved by this call.
    ''' </summary>
    Public Sub Speichern_WiedervorlageDatum()
        If LogID <= 0 Then Exit Sub

        Dim su As New SqlShortUpdate("AdressenLogbuch", "LogId=" & LogID)
        su.AddFeldWithValue("WiedervorlageDatum", WiedervorlageDatum)
        su.Execute()
    End Sub
    Public Sub Speichern_Wiedervorlage()
        If LogID <= 0 Then Exit Sub

        Dim su As New SqlShortUpdate("AdressenLogbuch", "LogId=" & LogID)
        su.AddFeldWithValue("Wiedervorlage", Wiedervorlage)
        su.Execute()
    End Sub

    ''' <summary>
    ''' Group and number are written together in one update.
    ''' </summary>
    Public Sub Speichern_Adresse()
        If LogID <= 0 Then Exit Sub

        Dim su As New SqlShortUpdate("AdressenLogbuch", "LogId=" & LogID)
        su.AddFeldWithValue("AdrGruppe", AdrGruppe)
        su.AddFeldWithValue("AdrNummer", AdrNummer)
        su.Execute()
    End Sub

    ''' <summary>
    ''' Set this, through the constructor or the property, before calling any save method.
    ''' </summary>
    Public Property LogID As Integer
    Public Property AdrGruppe As AdrGruppe
    Public Property AdrNummer As Integer
    Public Property Datum As Date
    Public Property Bearbeiter As String
    Public Property Bemerkung As String
    Public Property Wiedervorlage As Boolean
    Public Property WiedervorlageDatum As Date

    Public Property Erfasser As String
End Class
