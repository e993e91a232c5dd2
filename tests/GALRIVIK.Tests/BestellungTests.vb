' Saves an order with one line into a fresh SQLite order store, then reads the order and its lines
' back. The store lies in a new folder named by a GUID. That folder is set as the order-data path
' before clsBestellungDB.init opens the store.
Imports System.IO
Imports Xunit
Imports GALRIVIK

''' <summary>
''' The order book keeps its orders in the local SQLite store (order.dbl in the order folder).
''' </summary>
Public Class BestellungTests

    <Fact>
    Public Sub Bestellung_wird_gespeichert_und_mit_Positionen_wieder_gelesen()
        Dim ordner As String = Path.Combine(Path.GetTempPath(), "galrivik_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(ordner)
        ObjectHandler.Grunddaten.SettingsOrder.PfadBestelldaten = ordner

        Dim db As New clsBestellungDB
        ' At the program's start the new store is brought to the program version (1.1.0.1).
        Assert.True(db.init(SQLITEDB.ORDER, True))
        db.UpdateDB(db.GlobaleVariablen.getDBVersion(db.Connection))
        Dim artikel As New clsBaseArtikel With {.LfdNrIntern = ArtikelHandler.getLfdNrIntern(), .ISBN = "3161484100", .EAN = "9783161484100", .Titel = "Der Zauberberg", .MengeBestellen = 2}
        Dim order As New clsBaseOrder With {.VorgangNr = db.getNewVorgangNr(), .Status = "AO", .Barsortiment = BestellenBeiBarsortiment.KNV,
                                            .Positionen = New List(Of clsBaseArtikel) From {artikel}}
        db.saveOrder(order)

        ' The order is looked up by the string form of its VorgangNr.
        Dim gelesen As clsBaseOrder = db.getOrderByVorgangNr(order.VorgangNr.ToString)
        Assert.NotNull(gelesen)
        Assert.Equal("AO", gelesen.Status)
        Assert.Equal(BestellenBeiBarsortiment.KNV, gelesen.Barsortiment)
        ' The lines are read separately from the order header.
        Dim positionen = db.getListPositions(gelesen)
        Assert.Single(positionen)
        Assert.Equal("Der Zauberberg", positionen(0).Titel)
        Assert.Equal(2, positionen(0).MengeBestellen)
        db.closeConnection(db.Connection)
    End Sub

End Class
