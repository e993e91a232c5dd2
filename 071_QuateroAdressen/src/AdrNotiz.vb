''' <summary>
''' Represents one entry of the AdressenLogbuch table, identified by LogID. Nachlesen fills the
''' properties from the row with that LogID, and each Speichern_ method writes back only its own
''' columns of that same row. No method inserts a row, so LogID must name an existing entry before
''' any of them is used. A LogID of zero or less makes every method return without touching the
''' database.
''' </summary>
Public Class AdrNotiz
    Public Property LogID As Integer
    Public Property AdrGruppe As AdrGruppe
    Public Property AdrNummer As Integer
    Public Property Datum As DateTime
    Public Property Bearbeiter As String
    Public Property Bemerkung As String
    Public Property Wiedervorlage As Boolean
    Public Property WiedervorlageDatum As DateTime
    Public Property Erfasser As String

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Sets only the key; all other properties keep their defaults until Nachlesen is called.
    ''' </summary>
    Public Sub New(nLogId As Integer)
        Me.LogID = nLogId

    End Sub

    ''' <summary>
    ''' Returns True whenever LogID is positive, even when no row matches; in that case the
    ''' properties keep their earlier values. Only the first returned row is used.
    ''' </summary>
    Public Function Nachlesen() As Boolean
        If LogID <= 0 Then
            Return False
        End If
        Try
            Dim dt As DataTable = Allgemein.AdrConnect.SqlConnector.GetData("SELECT * FROM AdressenLogbuch WHERE LogId=" & LogID)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                AdrGruppe = Basis.Datentypen.UtilInt.NZ(dt.Rows(0)("AdrGruppe"))
                AdrNummer = Basis.Datentypen.UtilInt.NZ(dt.Rows(0)("AdrNummer"))
                Datum = Basis.Datentypen.UtilDate.NZ(dt.Rows(0)("Datum"))
                Bearbeiter = Basis.Datentypen.UtilString.NZ(dt.Rows(0)("Bearbeiter"))
                Bemerkung = Basis.Datentypen.UtilString.NZ(dt.Rows(0)("Bemerkung"))
                Wiedervorlage = Basis.Datentypen.UtilBool.NZ(dt.Rows(0)("Wiedervorlage"))
                WiedervorlageDatum = Basis.Datentypen.UtilDate.NZ(dt.Rows(0)("WiedervorlageDatum"))
                Erfasser = Basis.Datentypen.UtilString.NZ(dt.Rows(0)("Erfasser"))

            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return True
    End Function
    Public Sub Speichern_WiedervorlageDatum()
        If LogID <= 0 Then
            Exit Sub
        End If
        Dim upd As New Basis.Datenbank.SqlShortUpdate("AdressenLogbuch", "LogId=" & LogID)
        upd.AddFeldWithValue("WiedervorlageDatum", WiedervorlageDatum)
        upd.Execute()
    End Sub
    Public Sub Speichern_Wiedervorlage()
        If LogID <= 0 Then
            Exit Sub
        End If
        Dim upd As New Basis.Datenbank.SqlShortUpdate("AdressenLogbuch", "LogId=" & LogID)
        upd.AddFeldWithValue("Wiedervorlage", Wiedervorlage)
        upd.Execute()
    End Sub
    Public Sub Speichern_Adresse()
        If LogID <= 0 Then
            Exit Sub
        End If
        Dim upd As New Basis.Datenbank.SqlShortUpdate("AdressenLogbuch", "LogId=" & LogID)
        ' Group and number are written in one update, so the two columns change together.
        upd.AddFeldWithValue("AdrGruppe", AdrGruppe)
        upd.AddFeldWithValue("AdrNummer", AdrNummer)
        upd.Execute()
    End Sub
    Public Sub Speichern_Bemerkung()
        If LogID <= 0 Then
            Exit Sub
        End If
        Dim upd As New Basis.Datenbank.SqlShortUpdate("AdressenLogbuch", "LogId=" & LogID)
        upd.AddFeldWithValue("Bemerkung", Bemerkung)
        upd.Execute()
    End Sub
End Class
