''' <summary>
''' A Windows form whose constructor builds the designer controls and then calls LoadFormular. The
''' nested configuration class holds visibility switches for the form's sections and fills them from
''' stored boolean defaults.
''' </summary>
Public Class AdrAnlegen



#Region "Globale Einstellungen"
    ''' <summary>
    ''' Klasse zur einfacheren Einbindung in das AnpassForm
    ''' </summary>
    Public Class AdrAnlegenBaumKonfiguration
        Public Property VisibleKontoVorgaben As Boolean
        Public Property VisibleKontakt As Boolean
        Public Property VisibleNotizen As Boolean
        Public Property VisibleSelektion As Boolean
        Public Property VisibleInteressen As Boolean
        Public Property VisibleHyperlinks As Boolean
        Public Property VisibleLohnZeit As Boolean

        ''' <summary>
        ''' Reads each switch by its key from VorgabeBool, with True as the fallback.
        ''' VisibleSelektion and VisibleLohnZeit are not read here, so they keep their prior value,
        ''' which is False on a new instance.
        ''' </summary>
        Public Sub VorgabenLesen()
            VisibleKontoVorgaben = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleKontoVorgaben", True)
            VisibleKontakt = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleKontakt", True)
            VisibleNotizen = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleNotizen", True)
            VisibleInteressen = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleInteressen", True)
            VisibleHyperlinks = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("AdrAnlegen_VisibleHyperlinks", True)

        End Sub

    End Class

#End Region
    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()
    End Sub

    ''' <summary>
    ''' Called only after InitializeComponent, so the designer's controls already exist when it
    ''' runs.
    ''' </summary>
    Private Sub LoadFormular()

    End Sub

End Class
