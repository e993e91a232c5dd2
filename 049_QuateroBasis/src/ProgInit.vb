' Reads start-up switches from the command line into properties, then brings up the application's
' global state in a fixed order: program modes, registry firm name, `App.Init`, test flag and the
' database connection string. The constructor only stores the parsed values, and nothing reaches
' `App`, `RegistryStr` or `ZugriffRecht` until `Init` or `InitModulEigeneExe` runs. `InitRegistry`
' has to precede `InitDatenbank`, because the connection string is read through `RegistryStr`
' under the firm name set there. Login, support information and access rights are separate steps
' for the caller to invoke.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets

Public Class ProgInit

    ''' <summary>
    ''' Sentinel meaning no `/softwarehaus=` switch was given, so `Init` leaves `App.Softwarehaus`
    ''' as it is.
    ''' </summary>
    Private Const SOFTWAREHAUS_UNDEFINED As Byte = 255

    Private _Softwarehaus As Byte

    Public Sub New(ByVal CommandLineArgs() As String)
        ' Set before parsing so that a missing switch leaves the sentinel in place.
        _Softwarehaus = SOFTWAREHAUS_UNDEFINED

        SetCommandLineArgs(CommandLineArgs)
    End Sub

    ''' <summary>
    ''' Element 0 is skipped, so the array must carry a non-switch first entry such as the program
    ''' path. A switch matches anywhere inside an argument, but only in the spellings listed. When
    ''' an argument contains several switch names, the first branch that matches wins.
    ''' </summary>
    Private Sub SetCommandLineArgs(ByVal Args() As String)
        For n As Integer = 1 To Args.Length - 1
            Dim sarg As String = Args(n)
            If (Not UtilString.IsStringLeer(sarg)) Then
                ' "/firma=" with nothing after it yields "", and `InitRegistry` then falls back to
                ' the default firm name.
                If ((sarg.IndexOf("/firma=") > -1) OrElse (sarg.IndexOf("/Firma=") > -1)) OrElse (sarg.IndexOf("/FIRMA=") > -1) Then
                    Dim s As String = GetParameterwert(sarg)
                    If s IsNot Nothing Then
                        RegistryFirma = s
                    End If

                ElseIf (sarg.IndexOf("/softwarehaus=") > -1) OrElse (sarg.IndexOf("/Softwarehaus=") > -1) Then
                    Dim s As String = GetParameterwert(sarg)
                    If s IsNot Nothing Then
                        ' `NZ` receives the sentinel as its fallback, so a value it cannot use
                        ' leaves the switch treated as absent.
                        Softwarehaus = UtilInt.NZ(s, SOFTWAREHAUS_UNDEFINED)
                    End If

                ElseIf (sarg.IndexOf("/modul=") > -1) OrElse (sarg.IndexOf("/Modul=") > -1) Then
                    Dim s As String = GetParameterwert(sarg)
                    If s IsNot Nothing Then
                        ProgrammModulModusTyp = CType(UtilInt.NZ(s, ProgrammModulModusTyp.Standard), ProgrammModulModusTyp)
                    End If

                ElseIf (sarg.IndexOf("/currentUserID=") > -1) OrElse (sarg.IndexOf("/CurrentUserID=") > -1) Then
                    Dim s As String = GetParameterwert(sarg)
                    If s IsNot Nothing Then
                        ' `CInt` throws on non-numeric text such as "/currentUserID=abc", which
                        ' aborts the constructor.
                        CurrentUserID = CInt(s)
                    End If

                ElseIf (sarg.IndexOf("/currentMandant=") > -1) OrElse (sarg.IndexOf("/CurrentMandant=") > -1) Then
                    Dim s As String = GetParameterwert(sarg)
                    If s IsNot Nothing Then
                        CurrentMandant = CInt(s)
                    End If
                ElseIf (sarg.IndexOf("/dbName=") > -1) OrElse (sarg.IndexOf("/DBName=") > -1) Then
                    Dim s As String = GetParameterwert(sarg)
                    If s IsNot Nothing Then
                        DBName = CStr(s)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns only the text between the first and second '='; "/dbName=a=b" gives "a", and an
    ''' argument without '=' gives Nothing, which callers skip.
    ''' </summary>
    Private Function GetParameterwert(ByVal Parameter As String) As String
        Dim teile() As String = Parameter.Split(New Char() {"="c})

        If teile.Count > 1 Then
            Return teile(1)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' `IsTest` is assigned after `App.Init`, and the database comes last because it needs the
    ''' registry firm name that `InitRegistry` sets before it.
    ''' </summary>
    Public Sub Init()
        App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.NetOnly
        App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp
        If (Softwarehaus <> SOFTWAREHAUS_UNDEFINED) Then
            App.Softwarehaus = Softwarehaus
        End If
        InitRegistry()
        App.Init()
        App.IsTest = True
        InitDatenbank()
    End Sub

    Public Sub InitModulEigeneExe()
        ' Visual styles must be enabled before any form is created, so this runs before `Init`.
        System.Windows.Forms.Application.EnableVisualStyles()

        Init()

        ' The IDs parsed from the command line are handed to `ZugriffRecht` only after `Init` has
        ' finished, so the rest of initialisation runs before they are set.
        ZugriffRecht.CurrentUserId = CurrentUserID
        ZugriffRecht.CurrentMandant = CurrentMandant
    End Sub

    Public Sub InitRegistry()
        If UtilString.IsStringLeer(RegistryFirma) Then
            ' Used when no firm name was passed on the command line or the passed value was empty.
            RegistryStr.RegistryFirma = "Evrovan"
        Else
            RegistryStr.RegistryFirma = RegistryFirma
        End If
    End Sub

    Public Sub InitDatenbank()
        Dim s As String

        ' The stored ODBC value is converted to an ADO string, and that result is what
        ' `clsDBConnect` receives.
        s = RegistryStr.GetSetting(RegistrySection.Pfade, SqlConnect.ODBC_CONNECT_KEY)
        SqlConnect.ConnectionString = SqlHilf.GetSQLADOString(s)
        clsDBConnect.SetDBConnectString(SqlConnect.GetConnectionString())

    End Sub

    Public Function InitZugriffRecht() As Boolean
        ' In debug mode the login is skipped and user 1 is assumed, so this returns True without
        ' asking.
        If App.IsDebug = True Then
            ZugriffRecht.CurrentUserId = 1
            Return True
        Else
            Return ZugriffRecht.BenutzerAnmelden()
        End If

    End Function

    Public Sub InitSupportService()
        Dim s As New SupportInfoService
        s.SendSupportInformation()
    End Sub

    Public Property RegistryFirma() As String
    Public Property ProgrammModulModusTyp() As ProgrammModulModusTyp
    Public Property CurrentUserID() As Integer
    Public Property CurrentMandant() As Integer
    Public Property DBName() As String

    Public Property Softwarehaus() As Byte
        Get
            Return _Softwarehaus
        End Get
        Set(ByVal value As Byte)
            _Softwarehaus = value
        End Set
    End Property

End Class
