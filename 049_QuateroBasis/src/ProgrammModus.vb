''' <summary>
''' How the program runs: who hosts it (ProgrammNetModus) and which module set it shows
''' (ProgrammModulModus, the /modul= switch of a module's own exe).
''' </summary>
Public Class ProgrammModus
    Implements Datentypen.IProgrammModus

    Public Sub New(ByVal nProgrammNetModus As ProgrammNetModusTyp, ByVal nProgrammModulModus As ProgrammModulModusTyp)
        ProgrammNetModus = nProgrammNetModus
        ProgrammModulModus = nProgrammModulModus
    End Sub

    Public Property ProgrammNetModus As ProgrammNetModusTyp
    Public Property ProgrammModulModus As ProgrammModulModusTyp

    Private Property ProgrammNetModusByte As Byte Implements Datentypen.IProgrammModus.ProgrammNetModus
        Get
            Return ProgrammNetModus
        End Get
        Set(value As Byte)
            ProgrammNetModus = CType(value, ProgrammNetModusTyp)
        End Set
    End Property

    Private Property ProgrammModulModusByte As Byte Implements Datentypen.IProgrammModus.ProgrammModulModus
        Get
            Return ProgrammModulModus
        End Get
        Set(value As Byte)
            ProgrammModulModus = CType(value, ProgrammModulModusTyp)
        End Set
    End Property
End Class

''' <summary>Who hosts the program.</summary>
Public Enum ProgrammNetModusTyp As Byte
    ''' <summary>Inside the Access front end, which is handed in as App.AccessApplication.</summary>
    NetAndMSAccess = 0
    ''' <summary>A .NET program of its own (the main program or a module's exe), no Access.</summary>
    NetOnly = 1
    NetOnlyWPF = 2
    Standalone = 3
    Server = 4
    Web = 5
    Einzelplatz = 6
    Netzwerk = 7
    Arbeitsstation = 8
    netDeploy = 9
    Integriert = 10
    Lokal = 11
    NetNorm = 12
    Access = 13
    OnlyAccess = 14
    AccessOffline = 15
    Unregistriert = 16
End Enum

''' <summary>Which module set the program shows; the /modul= switch gives the number.</summary>
Public Enum ProgrammModulModusTyp As Byte
    Standard = 0
    Undefiniert = 1
    Vollmodus = 2
    Einsatzplaner = 3
    Servicecenter = 4
    EinstellungenModulModus = 5
    KundeModulModus = 6
    ShopModulModus = 7
    RegieAppBuero = 8
    ERP_Verwaltung = 9
    TOUCH_TERMINPLANER = 10
    Business = 11
    Buchhandel = 12
    KDLight = 13
    OutlookAddIn = 14
    InstallerFirmenContact = 15
    FW_Evaluation = 16
    VersionProfessional = 17
    Serveranwendung = 18
    wIpcInteropTest = 19
End Enum
