Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben
Imports Access = Microsoft.Office.Interop.Access

''' <summary>
''' The application context. The host (the main program, a COM class that an Access front end
''' starts, or a module's own exe through ProgInit) sets the mode, the Softwarehaus and the Access
''' application, then calls Init. The lower parts keep their own copies of these values: the
''' setters and Init hand them on.
''' </summary>
Public NotInheritable Class App

    Private Shared s_Softwarehaus As Byte
    Private Shared s_AccessApplication As Access.Application
    Private Shared s_ProgPfad As ProgPfad
    Private Shared s_Bilder As Bilder

    ''' <summary>The software house whose program this is (ECompany); 0 unless the host sets it.</summary>
    Public Shared Property Softwarehaus As Byte
        Get
            Return s_Softwarehaus
        End Get
        Set(value As Byte)
            s_Softwarehaus = value
            Forms.UtilForm.Softwarehaus = value
            UtilFormCore.Softwarehaus = value
        End Set
    End Property

    ''' <summary>Nothing when no Access front end hosts this process.</summary>
    Public Shared Property AccessApplication As Access.Application
        Get
            Return s_AccessApplication
        End Get
        Set(value As Access.Application)
            s_AccessApplication = value
            Forms.UtilForm.AccessApplication = value
            UtilFormCore.AccessApplication = value
            VorgabeApp.AccessApplication = value
            Registry.RegistryStr.AccessApplication = value
            Datenbank.SqlConnect.AccessApplication = value
            IxmeTo.UtilDienst.AccessApplication = value
        End Set
    End Property

    ''' <summary>Without a mode set by the host, the process runs inside the Access front end.</summary>
    Public Shared Property ProgrammModus As New ProgrammModus(ProgrammNetModusTyp.NetAndMSAccess, ProgrammModulModusTyp.Standard)

    ''' <summary>In test mode no Access macro is run and the current user comes from ZugriffRecht.</summary>
    Public Shared Property IsTest As Boolean

    ''' <summary>A data client takes no workstation licence at login.</summary>
    Public Shared Property IsDataClient As Boolean

    Public Shared Property ArbeitsplatzRegistrierung As RegistrierungOnline.RegModuleUsersLogProvider

    Public Shared ReadOnly Property Globals As New Globals

    ''' <summary>Made on first use for the program mode of that moment, so a host can set DatenPfad before Init.</summary>
    Public Shared ReadOnly Property ProgPfad As ProgPfad
        Get
            If s_ProgPfad Is Nothing Then s_ProgPfad = New ProgPfad(ProgrammModus)
            Return s_ProgPfad
        End Get
    End Property

    Public Shared ReadOnly Property Bilder As Bilder
        Get
            If s_Bilder Is Nothing Then s_Bilder = New Bilder
            Return s_Bilder
        End Get
    End Property

    Public Shared ReadOnly Property ProgrammVersion As Double
        Get
            Return Globals.ProgrammVersion
        End Get
    End Property

    ''' <summary>The main window that EvrovanForms open in, or Nothing for free windows.</summary>
    Public Shared Property MdiParent As Form
        Get
            Return FormsCoreApp.MdiParent
        End Get
        Set(value As Form)
            FormsCoreApp.MdiParent = value
        End Set
    End Property

    ''' <summary>
    ''' Hands the context on to the lower parts. Runs after the host has set mode, Softwarehaus and
    ''' Access application; may run more than once.
    ''' </summary>
    Public Shared Sub Init()
        FormsCoreApp.ProgPfad = ProgPfad
        VorgabeApp.ProgPfad = ProgPfad
        Datenbank.DatenbankApp.ProgPfad = ProgPfad
        VorgabeApp.App = New AppProvider
        VorgabeApp.ZugriffRecht = New ZugriffRecht
        VorgabeApp.ProgLog = New ProgLog
        If ArbeitsplatzRegistrierung Is Nothing Then ArbeitsplatzRegistrierung = New RegistrierungOnline.RegModuleUsersLogProvider
    End Sub

    Public Shared Function IsDebug() As Boolean
        Return FormsCoreApp.IsDebug()
    End Function

    ''' <summary>True in test mode, where the callers skip their Access macros.</summary>
    Public Shared Function CheckIsTest() As Boolean
        Return IsTest
    End Function

    ''' <summary>Lets waiting messages run, in the Access front end too when it hosts this process.</summary>
    Public Shared Sub AccessDoEvents()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Closes the open EvrovanForms of one module.</summary>
    Public Shared Sub CloseForms(ByVal Modul As EvrovanFormModul)
        For Each frm As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
            Dim ef = TryCast(frm, EvrovanFormCore)
            If ef IsNot Nothing AndAlso ef.EvrovanFormModul = Modul AndAlso Not ef.IsDisposed Then ef.Close()
        Next
    End Sub

    ''' <summary>The context as the lower parts see it (VorgabeApp.App).</summary>
    Private Class AppProvider
        Implements Datentypen.IAppProvider

        Public ReadOnly Property Softwarehaus As Byte Implements Datentypen.IAppProvider.Softwarehaus
            Get
                Return App.Softwarehaus
            End Get
        End Property

        Public ReadOnly Property Globals As Datentypen.IGlobals Implements Datentypen.IAppProvider.Globals
            Get
                Return App.Globals
            End Get
        End Property

        Public ReadOnly Property ProgrammModus As Datentypen.IProgrammModus Implements Datentypen.IAppProvider.ProgrammModus
            Get
                Return App.ProgrammModus
            End Get
        End Property
    End Class

End Class
