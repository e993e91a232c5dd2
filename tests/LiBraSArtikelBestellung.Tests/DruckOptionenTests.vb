' Checks that clsBestDruckOptionen loads its five print flags from Vorgaben once it is given a
' database connection, and that Bestellung_AbsWeg turns off the sender only on orders.
Imports Quatero.Basis.Datenbank
Imports LiBraS.Artikel.Bestellung
Imports Xunit

''' <summary>The print options of an order, read from the settings once the printer hands its connection.</summary>
<Collection("LiBraS")>
Public Class DruckOptionenTests
    Public Sub New(db As LibrasFixture)
    End Sub

    <Fact>
    Public Sub Verbindung_LaedtOptionen_AbsWegUnterdruecktNurDenAbsenderDerBestellung()
        ' The table is emptied first so only these three values exist. AutorDrucken has no row and
        ' reads False, and the sender on returns stays True.
        Assert.True(SqlConnect.RunSql("DELETE FROM Vorgaben; INSERT INTO Vorgaben (Feldname, Wert) VALUES ('Artikel_BestellungMitPreis', '1'), ('RabattAufBestDrucken', '0'), ('Bestellung_AbsWeg', '1')"))
        Dim optionen As New clsBestDruckOptionen With {.Connection = SqlConnect.GetSqlCon}
        ' Joining the flags into one string shows all five in a single failure message.
        Assert.Equal("True|False|False|False|True", String.Join("|", optionen.PreiseDrucken, optionen.RabattDrucken, optionen.AutorDrucken,
                                                               optionen.AbsenderBeiBestellung, optionen.AbsenderBeiRemission))
    End Sub
End Class
