' Tests the shared Vorgabe accessors and their typed variants against the fixture's database.
' Values are created, overwritten and read back, booleans and integers are stored as text, and a
' missing or unreadable value falls back to the default passed in.
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Settings values in table Vorgaben, through the SQL Server stand-in.</summary>
Public Class VorgabeTests
    Implements IClassFixture(Of ServerFixture)

    ''' <summary>
    ''' The fixture is taken only so that it exists before the tests run, and the body needs nothing
    ''' from it.
    ''' </summary>
    Public Sub New(server As ServerFixture)
    End Sub

    <Fact>
    Public Sub Wert_WirdAngelegtGeaendertUndGelesen_FehlenderGibtVorgabe()
        Vorgabe.SaveVorgabewert("TestPfad", "C:\Daten")
        Vorgabe.SaveVorgabewert("TestPfad", "D:\Daten")
        Assert.Equal("D:\Daten", Vorgabe.GetVorgabewert("TestPfad", "x"))
        ' A missing key returns the default given, or Nothing when no default is given.
        Assert.Equal("x", Vorgabe.GetVorgabewert("TestFehlt", "x"))
        Assert.Null(Vorgabe.GetVorgabewert("TestFehlt"))

        ' Leer gespeichert heißt: die Vorgabe wird gespeichert.
        VorgabeStr.SaveVorgabewert("TestPfad", "", "E:\Standard")
        Assert.Equal("E:\Standard", VorgabeStr.GetVorgabewert("TestPfad"))
    End Sub

    <Fact>
    Public Sub JaNeinUndZahl_AlsTextGespeichert_UnlesbaresGibtVorgabe()
        VorgabeBool.SaveVorgabewert("TestJa", True)
        ' True is stored as the text "-1".
        Assert.Equal("-1", Vorgabe.GetVorgabewert("TestJa"))
        Assert.True(VorgabeBool.GetVorgabewert("TestJa", False))
        VorgabeBool.SaveVorgabewert("TestJa", False)
        Assert.False(VorgabeBool.GetVorgabewert("TestJa", True))

        Vorgabe.SaveVorgabewert("TestText", "abc")
        ' "abc" is not a number. The boolean read gives True, the integer read gives -1 without a
        ' default, and with a default of 7 it gives 7.
        Assert.True(VorgabeBool.GetVorgabewert("TestText", True))
        Assert.Equal(-1, VorgabeInt.GetVorgabewert("TestText"))
        Assert.Equal(7, VorgabeInt.GetVorgabewert("TestText", 7))

        VorgabeInt.SaveVorgabewert("TestZahl", 42)
        Assert.Equal(42, VorgabeInt.GetVorgabewert("TestZahl", 7))
    End Sub

    <Fact>
    Public Sub Objekt_SpeichertJedeZuweisungSofort_OhneAutoUpdateErstBeiSave()
        Dim sofort As New VorgabeStr("TestObjekt", "alt", True)
        sofort.Wert = "neu"
        Assert.Equal("neu", Vorgabe.GetVorgabewert("TestObjekt"))

        Dim spaeter As New VorgabeInt("TestObjekt2", 5, False)
        spaeter.Wert = 9
        ' With the last constructor argument False, an assignment stays in the object until Save
        ' writes it.
        Assert.Null(Vorgabe.GetVorgabewert("TestObjekt2"))
        spaeter.Save()
        Assert.Equal(9, VorgabeInt.GetVorgabewert("TestObjekt2"))
    End Sub

End Class
