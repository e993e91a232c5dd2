' Carries one row of KassenbuchZuordnungen. Nachlesen fills the properties from the row with the
' set ID, Anlegen writes them as a new row tagged with the SQL computer id, and Löschen removes
' the row by ID. Anlegen does not write ID, so an instance must be built with an ID, or read,
' before Löschen or Nachlesen address a stored row.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' One imported account movement of this computer (KassenbuchZuordnungen) with the open item it
''' is booked with.
''' </summary>
Public Class KontoZuordsatz

    ''' <summary>
    ''' Key used by Nachlesen and Löschen; Anlegen does not write it.
    ''' </summary>
    Public Property ID As Integer
    Public Property Name As String
    Public Property Betrag As Double
    Public Property Waehrung As String
    Public Property VZ1 As String
    Public Property VZ2 As String
    Public Property BuchDatum As Date
    Public Property RechDatum As Date
    Public Property RechBetrag As Double
    Public Property OPBetrag As Double
    Public Property RechWaehrung As String
    Public Property VerbuchenMit_RNr As String
    Public Property VerbuchenMit_KdNr As String
    Public Property BewArt As String
    Public Property Buchen As Boolean
    Public Property Skonto As Boolean
    Public Property OK As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal ID As Integer)
        Me.ID = ID
    End Sub

    Public Sub Nachlesen()
        ' SELECT * is read by column name, so the table's column order does not matter here.
        Dim dt As DataTable = KontoüConnect.SqlConnector.GetData("SELECT * FROM KassenbuchZuordnungen WHERE ID=" & ID)
        ' With no row for this ID, all properties keep their earlier values and no error is
        ' raised.
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        Name = UtilString.NZ(r("Name"))
        Betrag = UtilDouble.NZ(r("Betrag"))
        Waehrung = UtilString.NZ(r("Waehrung"))
        VZ1 = UtilString.NZ(r("VZ1"))
        VZ2 = UtilString.NZ(r("VZ2"))
        BuchDatum = UtilDate.NZ(r("BuchDatum"))
        RechDatum = UtilDate.NZ(r("RechDatum"))
        RechBetrag = UtilDouble.NZ(r("RechBetrag"))
        OPBetrag = UtilDouble.NZ(r("OPBetrag"))
        RechWaehrung = UtilString.NZ(r("RechWaehrung"))
        VerbuchenMit_RNr = UtilString.NZ(r("VerbuchenMit_RNr"))
        VerbuchenMit_KdNr = UtilString.NZ(r("VerbuchenMit_KdNr"))
        BewArt = UtilString.NZ(r("BewArt"))
        Buchen = UtilBool.NZ(r("Buchen"))
        Skonto = UtilBool.NZ(r("Skonto"))
        OK = UtilBool.NZ(r("OK"))
    End Sub

    ''' <summary>Adds the movement to this computer's list.</summary>
    Public Sub Anlegen()
        Dim sql As New SqlShortInsert("KassenbuchZuordnungen")
        ' Tags the row with this computer's id, which keeps each computer's list apart within the
        ' one table.
        sql.AddFeldWithValue("RechnerId", KontoüConnect.SqlConnector.GetSqlComputerId())
        ' Strings pass through NZ before writing, while numbers, dates and flags go as they stand.
        sql.AddFeldWithValue("Name", UtilString.NZ(Name))
        sql.AddFeldWithValue("Betrag", Betrag)
        sql.AddFeldWithValue("Waehrung", UtilString.NZ(Waehrung))
        sql.AddFeldWithValue("VZ1", UtilString.NZ(VZ1))
        sql.AddFeldWithValue("VZ2", UtilString.NZ(VZ2))
        sql.AddFeldWithValue("BuchDatum", BuchDatum)
        sql.AddFeldWithValue("RechDatum", RechDatum)
        sql.AddFeldWithValue("RechBetrag", RechBetrag)
        sql.AddFeldWithValue("OPBetrag", OPBetrag)
        sql.AddFeldWithValue("RechWaehrung", UtilString.NZ(RechWaehrung))
        sql.AddFeldWithValue("VerbuchenMit_RNr", UtilString.NZ(VerbuchenMit_RNr))
        sql.AddFeldWithValue("VerbuchenMit_KdNr", UtilString.NZ(VerbuchenMit_KdNr))
        sql.AddFeldWithValue("BewArt", UtilString.NZ(BewArt))
        sql.AddFeldWithValue("Buchen", Buchen)
        sql.AddFeldWithValue("Skonto", Skonto)
        sql.AddFeldWithValue("OK", OK)
        ' The insert runs only here, after every field has been added.
        sql.Execute()
    End Sub

    Public Sub Löschen()
        ' With the ID left at 0 by the parameterless constructor, the statement targets ID=0.
        KontoüConnect.SqlConnector.RunSql("DELETE FROM KassenbuchZuordnungen WHERE ID=" & ID)
    End Sub

End Class
