' Holds one staff time booking and writes it as a new row into ZF_Personal_Zeiten. The constructor
' fixes the address group and number, looks up that address's hourly labour cost, and records the
' current user and the booking time. Callers then set the other properties and call Anlegen, which
' copies each property into one insert, applying length limits and null defaults.
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class ZeitErf
    Public Property Art As String
    Public Property ProjektNr As String
    Public Property AdrNummer As Integer
    Public Property AdrGruppe As Integer
    Public Property Von As Date
    Public Property Bis As Date
    Public Property Pause As Double
    Public Property Menge As Double
    Public Property Multi As Double
    Public Property Lohn As Double
    Public Property Krank As Boolean
    Public Property Urlaub As Boolean
    Public Property Kostenstelle As String
    Public Property Lohnart As Integer
    Public Property Bemerkung As String
    Public Property Erfasser As String
    Public Property ZA As Boolean
    Public Property Überstunden As Boolean
    Public Property ÜberstundenBezahlt As Boolean
    Public Property ÜKat As Integer
    Public Property Tag As Double
    Public Property BuchungsDatum As Date

    ''' <summary>
    ''' AdrNummer and AdrGruppe must be assigned before LohnkostenErmitteln runs, because the lookup
    ''' filter is built from them.
    ''' </summary>
    Public Sub New(AdrNr As Integer, AdrGr As Integer)
        AdrNummer = AdrNr
        AdrGruppe = AdrGr
        Lohn = LohnkostenErmitteln()
        Erfasser = ZugriffRecht.GetCurrentUserName
        BuchungsDatum = Date.Now
        ' The strings are converted to Date implicitly, so both times start at midnight of
        ' 1899-12-30 until the caller sets them.
        Von = "1899-12-30 00:00:00.000"
        Bis = "1899-12-30 00:00:00.000"
    End Sub

    Private Function LohnkostenErmitteln() As Double
        ' The filter selects the address by group and number. CDbl raises an exception for a
        ' result it cannot convert, and that exception leaves the constructor.
        Dim db As Double = CDbl(SqlConnect.DLookUp("LohnkostenProStunde", "Adressen", ("Gruppe = " & AdrGruppe & " AND Nummer = " & AdrNummer)))
        Return db
    End Function


    Public Function Anlegen() As Boolean
        'ID, Art, ProjektNr, AdrNummer, AdrGruppe, Von, Bis, Pause, Menge, Multi, LohnkostenEinzel, Krank, Urlaub, Kostenstelle, Lohnart, Bemerkung, Erfasser, ZA, Überstunden, ÜStdBezahlt, ÜKat, Tag, BuchungsDatum
        Dim sql As New SqlShortInsert("ZF_Personal_Zeiten")

        sql.AddFeldWithValue("Art", UtilString.NZLeft(Art, 1))
        sql.AddFeldWithValue("ProjektNr", UtilString.NZLeft(ProjektNr, 20))
        sql.AddFeldWithValue("AdrNummer", UtilInt.NZ(AdrNummer))
        sql.AddFeldWithValue("AdrGruppe", UtilInt.NZ(AdrGruppe))
        ' The fallback date here is 1899-12-31, which is one day later than the 1899-12-30 set in
        ' the constructor.
        sql.AddFeldWithValue("Von", UtilDate.NZ(Von, #12/31/1899#))
        sql.AddFeldWithValue("Bis", UtilDate.NZ(Bis, #12/31/1899#))
        sql.AddFeldWithValue("Pause", UtilDouble.NZ(Pause))
        sql.AddFeldWithValue("Menge", UtilDouble.NZ(Menge))
        sql.AddFeldWithValue("Multi", UtilDouble.NZ(Multi))
        sql.AddFeldWithValue("LohnkostenEinzel", UtilDouble.NZ(Lohn))
        sql.AddFeldWithValue("Krank", UtilBool.NZ(Krank))
        sql.AddFeldWithValue("Urlaub", UtilBool.NZ(Urlaub))
        sql.AddFeldWithValue("Kostenstelle", UtilString.NZLeft(Kostenstelle, 10))
        ' If Lohnart is zero or negative, the column is left out of the insert, so the database
        ' supplies its value.
        If Lohnart > 0 Then sql.AddFeldWithValue("Lohnart", Lohnart)
        sql.AddFeldWithValue("Bemerkung", UtilString.NZ(Bemerkung))
        sql.AddFeldWithValue("Erfasser", UtilString.NZ(Erfasser))
        sql.AddFeldWithValue("ZA", UtilBool.NZ(ZA))
        sql.AddFeldWithValue("Überstunden", UtilBool.NZ(Überstunden))
        sql.AddFeldWithValue("ÜStdBezahlt", UtilBool.NZ(ÜberstundenBezahlt))
        sql.AddFeldWithValue("ÜKat", UtilInt.NZ(ÜKat))
        sql.AddFeldWithValue("Tag", UtilDouble.NZ(Tag))
        sql.AddFeldWithValue("BuchungsDatum", UtilDate.NZ(BuchungsDatum))

        ' True is returned whenever Execute does not throw; this method has no path that returns
        ' False.
        sql.Execute()
        Return True
    End Function

End Class
