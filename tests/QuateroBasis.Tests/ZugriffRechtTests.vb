' Tests ZugriffRecht's right checks in two classes. The first needs no database: one software
' house value grants every right without a lookup. In Access mode outside test mode, the user,
' client and admin questions go to the host application's Run, whose recorded calls the test
' inspects. The second class shares the database collection's server and writes rights rows
' directly. It checks that rights are read per current user, that missing rows deny, that new
' users get all rights and that the administrator's rights are restored. All tests change shared
' static state on App and ZugriffRecht, so each sets it first.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Xunit
Imports Recht = Quatero.Basis.ZugriffRecht.ZurgriffsRechtTyp

''' <summary>ZugriffRecht's decisions: who answers (Access host, program, database) and what it grants.</summary>
Public Class ZugriffRechtOhneDatenbankTests

    <Fact>
    Public Sub EvrovanHasEveryRightWithoutLookup()
        App.Softwarehaus = Quatero.ECompany.EVROVAN
        App.IsTest = False
        App.AccessApplication = Nothing   ' neither database nor host: any lookup would fail
        ' Both answers come back true, so neither consulted a database or a host.
        Assert.True(ZugriffRecht.Berechtigt(Recht.Kasse_Storno))
        Assert.True(ZugriffRecht.AdminRecht())
    End Sub

    <Fact>
    Public Sub InsideAccessTheHostAnswersUnlessInTestMode()
        App.Softwarehaus = 1
        App.IsTest = False
        App.ProgrammModus = New ProgrammModus(ProgrammNetModusTyp.NetAndMSAccess, ProgrammModulModusTyp.Standard)
        Dim access As New Microsoft.Office.Interop.Access.Application
        App.AccessApplication = access
        ZugriffRecht.CurrentUserId = 7
        ZugriffRecht.CurrentMandant = 2
        ' In this mode each call is forwarded by procedure name to the host's Run instead of
        ' returning the fields just set.
        ZugriffRecht.GetCurrentUserID()
        ZugriffRecht.GetCurrentMandant()
        Assert.False(ZugriffRecht.AdminRecht())   ' a host without an answer grants nothing
        ' Three host calls are recorded, in the order they were made.
        Assert.Equal({"GetCurrentUserID", "GetCurrentMandant", "Admin"}, access.RunCalls.Select(Function(c) CStr(c(0))))

        ' Test mode answers from the fields set above, and the host's call count stays at three.
        App.IsTest = True
        Assert.Equal(7, ZugriffRecht.GetCurrentUserID())
        Assert.Equal(2, ZugriffRecht.GetCurrentMandant())
        Assert.Equal(3, access.RunCalls.Count)
        ' AccessApplication is shared state; clearing it keeps later tests from being routed
        ' through the host.
        App.AccessApplication = Nothing
    End Sub

End Class

<Collection("Datenbank")>
Public Class ZugriffRechtTests

    ''' <summary>
    ''' xUnit builds the instance per test; resetting the shared App fields keeps values from
    ''' another test out.
    ''' </summary>
    Public Sub New(server As ServerFixture)
        App.Softwarehaus = 1
        App.IsTest = True
    End Sub

    <Fact>
    Public Sub RightsAreReadPerUserAndMissingOnesAreDenied()
        ' Removes user 2's rows, so the two inserted below are its only rights.
        SqlConnect.RunSql("DELETE FROM ZugriffsRechte WHERE Nummer = 2")
        Eintragen(2, Recht.Kasse, True)
        Eintragen(2, Recht.Kasse_Storno, False)

        ZugriffRecht.CurrentUserId = 1   ' the administrator of a fresh database
        Assert.True(ZugriffRecht.Berechtigt(Recht.Kasse_Storno))
        Assert.True(ZugriffRecht.AdminRecht())

        ZugriffRecht.CurrentUserId = 2   ' another user: the rights are read anew
        Assert.True(ZugriffRecht.Berechtigt(Recht.Kasse))
        Assert.False(ZugriffRecht.Berechtigt(Recht.Kasse_Storno))
        ' FIBU has no row for user 2 and is therefore denied.
        Assert.False(ZugriffRecht.Berechtigt(Recht.FIBU))
        Assert.False(ZugriffRecht.AdminRecht())
        ' The instance method takes the right as an Integer and answers for the current user, as
        ' Berechtigt does.
        Assert.True(New ZugriffRecht().Berechtigt_Interface(CInt(Recht.Kasse)))
    End Sub

    <Fact>
    Public Sub NewUsersGetAllRightsAndTheAdministratorIsRepaired()
        ZugriffRecht.AddZugriffsRechteFürBenutzer(3)
        ' Every one of the MAXZUGRIFFSRECHTE rights is stored for user 3 as granted.
        Assert.Equal(ZugriffRecht.MAXZUGRIFFSRECHTE, CInt(SqlConnect.DCount("Nummer", "ZugriffsRechte", "Berechtigt=1 AND Nummer=3")))

        ' Revokes one right of user 1 in the table; CheckAdminRechte must grant it again to bring
        ' the count back to the maximum.
        SqlConnect.RunSql("UPDATE ZugriffsRechte SET Berechtigt = 0 WHERE Nummer = 1 AND RechtID = 8")
        ZugriffRecht.CheckAdminRechte()
        Assert.Equal(ZugriffRecht.MAXZUGRIFFSRECHTE, CInt(SqlConnect.DCount("Nummer", "ZugriffsRechte", "Berechtigt=1 AND Nummer=1")))
    End Sub

    ''' <summary>
    ''' Inserts one rights row through parameters, with the Boolean going in as the Berechtigt flag.
    ''' </summary>
    Private Shared Sub Eintragen(Nummer As Integer, RechtID As Recht, Berechtigt As Boolean)
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO ZugriffsRechte (Nummer, RechtID, Berechtigt) VALUES (@Nr, @Recht, @Ja)"
        cmd.Parameters.AddWithValue("@Nr", Nummer)
        cmd.Parameters.AddWithValue("@Recht", CInt(RechtID))
        cmd.Parameters.AddWithValue("@Ja", Berechtigt)
        cmd.ExecuteNonQuery()
    End Sub

End Class

''' <summary>One database for all classes: the base's connections (DbConnect) keep the first server's address.</summary>
<CollectionDefinition("Datenbank")>
Public Class DatenbankCollection
    Implements ICollectionFixture(Of ServerFixture)
End Class
