' Sets up a customer receivables overview form. The constructor reads display options from the
' registry, tells the base form which controls to leave out of Enter-tabbing and automatic
' enabling, loads the form and picks the first open-item filter. Load then shows the data. Closing
' checks the current record, keeps the filter for the next instance and writes the statistics
' option and the filter back to the registry. The filter written on close is what the constructor
' reads again when the stored filter mode is 2, so the keys in both places must stay identical.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Debitoren.Allgemein

Partial Public Class Debiuebersicht
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Opens the overview without an invoice number, so the filter comes from the remembered filter
    ''' or from the registry.
    ''' </summary>
    Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' When RechNr is given, the filter always narrows the search to that invoice number, and both
    ''' the remembered filter and the registry filter are ignored.
    ''' </summary>
    Sub New(ByVal RechNr As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_RechNr = RechNr
        ' These defaults apply when no setting exists yet: imprecise search on, statistics
        ' postings off.
        m_UngenaueSuche = Registry.RegistryBool.GetSetting(Registry.RegistrySection.Debitoren, "DebiUebersicht_UngenaueSuche", True)
        m_StatistikAnsicht = Registry.RegistryBool.GetSetting(Registry.RegistrySection.Debitoren, "StatistikBuchungenAnzeigen", False)

        ' Mouse-down events of the form are routed to Control_MouseDown through the base form's
        ' option.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Control_MouseDown

        ' Diese Steuerelemente sollen nicht als Nacheinander enabled werden.
        Me.EvrovanFormTabWithEnterExcludeControls.Add(Me.txtSuchBegriff)
        Me.EvrovanFormTabWithEnterExcludeControls.Add(Me.txtExtBemerkung)

        ' Diese Steuerelemente z.B. Menu-Button immer enabled lassen
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtSuchBegriff)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnMenue)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnSuchMakros)

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnAnlegen)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnAnlegenKey)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnFunktionen)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnFunktionen2)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnMahnungDrucken)

        ' Kunden diabled lassen
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtName1)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtName2)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtStraße)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtOrt)

        ' Bankeingabe diabled lassen
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtBank)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtBankKontoNr)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtBLZ)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtIBAN)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.txtBIC)

        ' betraege der GroupBox nicht automatisch enabled(False) setzen, sondern lieber mit der Action Aktualisieren()
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.grpBetraege)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.grpSicherheiten)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.grpStatistik)

        ' FormHolderBuchen is also kept out of the automatic enable handling.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.FormHolderBuchen)

        ' einmaliges Prüfen der Printcontrols über Debugger
        Me.Debug_PrintControls = True

        ' vorher von Set/Get Showdata aufgerufenn
        LoadFormular()

        ' Filter Einstellen
        If RechNr Is Nothing Then
            ' A filter remembered from an earlier closed instance wins over the registry; if that
            ' filter was Nothing, the registry mode is read again.
            If s_Filter Is Nothing Then
                ' Mode 1, the default, starts with open items only; mode 2 restores the filter
                ' saved on close; any other value starts unfiltered. Example: a stored value of 2
                ' with no saved filter gives m_Filter = Nothing, so the form starts with no
                ' filter.
                Dim FilterArt As Integer = Quatero.Basis.Registry.RegistryInt.GetSetting(Registry.RegistrySection.Debitoren, "DebiVerw_UebersichtAnsichtOption", 1)
                If FilterArt = 1 Then
                    ' erstmal mit Filter starten
                    m_Filter = New DebiGetOPFilter(DebiRechArt.Offen)
                ElseIf FilterArt = 2 Then
                    m_Filter = CType(quatero.Basis.Registry.RegistryObject.GetSetting(Registry.RegistrySection.Debitoren, "DebiGetOPFilterNeu", GetType(DebiGetOPFilter), Nothing), DebiGetOPFilter)
                Else
                    ' kein Filter starten
                    m_Filter = Nothing
                End If
            Else
                m_Filter = s_Filter
            End If
        Else
            ' A fresh filter gets its search term built for the single invoice number.
            m_Filter = New DebiGetOPFilter
            m_Filter.CreateSuchBegriffSpezRechNr(RechNr)
        End If
    End Sub

    ''' <summary>
    ''' The form starts in viewing status.
    ''' </summary>
    Dim m_Status As DebiuebersichtStatus = DebiuebersichtStatus.Ansehen
    Private Sub Debiuebersicht_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ShowData runs here rather than in the constructor, so the filter chosen there is already
        ' in place.
        ShowData()

        Me.Activate()
    End Sub

    Private Sub Debiuebersicht_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Leaves the current record before the filter is remembered and saved.
        CheckDatensatzLeave()

        ' Filter merken
        s_Filter = m_Filter

        Registry.RegistryBool.SaveSetting(Registry.RegistrySection.Debitoren, "StatistikBuchungenAnzeigen", m_StatistikAnsicht)
        ' This is the value read back in the constructor when the filter mode is 2; a filter that
        ' is Nothing is saved as well.
        Registry.RegistryObject.SaveSetting(Registry.RegistrySection.Debitoren, "DebiGetOPFilterNeu", m_Filter)

    End Sub

#Region "Properties: DatenbankObject and Current Datarow"

    ''' <summary>
    ''' Starts at the current date each time the form is created.
    ''' </summary>
    Dim m_LastRechDatum As Date = Today
    Dim Init As Boolean = True

#End Region


End Class
