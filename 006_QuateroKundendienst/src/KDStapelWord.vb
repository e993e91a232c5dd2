' Lets the user pick a Word template for the current service job batch and then preview or print
' it, optionally handing printed documents to ELO archiving. SetAnsicht stores the batch option
' and loads the template list from WordApp_Dokumente into a just-in-time combo, restoring the last
' choice. The batch selection, sort order and follow-up refresh all come from the parent batch
' form's sub form when it is a KDStapelEingrVorschau. After a successful print the batch due dates
' are raised and the batch is handed to Regie. The chosen template is written to the registry when
' the form closes.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports Quatero.Elo
Imports Quatero.Kundendienst.Allgemein

Imports System.Windows.Forms


Public Class KDStapelWord
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDStapelForm

    Private m_KDStapelOption As KDStapelOption
    Private m_WordVorlageDataTable As DataTable

    Public Sub New()

        ' Dieser Aufruf ist erforderlich für den Windows Form-Designer.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Dim clsELO As New ELOVorgaben

        ' The ELO checkbox can only be used when archiving is active; WordDruck ignores a checked
        ' but disabled box.
        chkELOÜbergabe.Enabled = clsELO.ArchivierungAktiv

        If chkELOÜbergabe.Enabled Then
            ' The stored default is only applied when archiving is active, so a disabled box keeps
            ' its designer state.
            chkELOÜbergabe.Checked = VorgabeBool.GetVorgabewert("KDWordDruckELOÜbergabeAktiv", False)
        End If
    End Sub

    ''' <summary>
    ''' Saving happens only after SetAnsicht or the property has set the batch option; otherwise
    ''' nothing is written.
    ''' </summary>
    Private Sub KDStapelWord_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveLastSelectedWordvorlage()
    End Sub

    ''' <summary>
    ''' Must be called before either button is used, because both click handlers dereference the
    ''' stored option without a null check.
    ''' </summary>
    Public Sub SetAnsicht(nKDStapelOption As Kundendienst.KDStapelOption) Implements Kundendienst.IKDStapelForm.SetAnsicht

        m_KDStapelOption = nKDStapelOption

        LoadFormular()

    End Sub

    Private Sub LoadFormular()

        LoadcmbWordVorlage()

    End Sub

    Private Sub LoadcmbWordVorlage()

        m_WordVorlageDataTable = SqlConnect.GetData("SELECT Bezeichnung, WordVorlage FROM WordApp_Dokumente ORDER BY WordApp_Dokumente.ZeilenNr")
        ' The drop-down width matches the two grid columns set in the load handler plus 25 extra
        ' pixels, e.g. a 200 pixel combo gives 200 + 350 + 25 = 575.
        cmbWordVorlage.DropDownWidth = cmbWordVorlage.Width + 350 + 25

        cmbWordVorlage.DisplayMember = "Bezeichnung"
        cmbWordVorlage.ValueMember = "WordVorlage"

        LoadLastSelectedWordvorlage()

    End Sub

    ''' <summary>
    ''' Runs when the combo builds its grid; before LoadcmbWordVorlage has filled the table there is
    ''' nothing to bind, so it exits.
    ''' </summary>
    Private Sub cmbSerienbriefVorlage_EvrovanDataGridViewJustInTimeComboCtl_Load(JITDataGridView As EvrovanDataGridViewJustInTimeComboCtl) Handles cmbWordVorlage.EvrovanDataGridViewJustInTimeComboCtl_Load
        If m_WordVorlageDataTable Is Nothing Then Exit Sub

        CType(JITDataGridView, EvrovanDataGridViewJustInTime).DataSourceJITDataTable = New EvrovanDataGridViewJustInTime.DataSourceJustInTimeDataTable(m_WordVorlageDataTable)

        JITDataGridView.Columns("Bezeichnung").Width = cmbWordVorlage.Width
        JITDataGridView.Columns("WordVorlage").Width = 350
    End Sub

    Private Sub LoadLastSelectedWordvorlage()

        If m_KDStapelOption IsNot Nothing Then
            ' Reads the shared text on KDStapelSerienbrief, not the UserVorlageText declared on
            ' this class.
            If UtilString.IsStringLeer(KDStapelSerienbrief.UserVorlageText) Then
                cmbWordVorlage.EvrovanJITSelectedValue = RegistryStr.GetSetting(RegistrySection.Kundendienst, "KDStapelSelValWordVorlage")
                cmbWordVorlage.EvrovanJITSelectedText = RegistryStr.GetSetting(RegistrySection.Kundendienst, "KDStapelSelTextWordVorlage")
            Else
                ' Single quotes in the description are doubled so it stays inside the SQL literal;
                ' a missing match gives an empty value via NZ.
                cmbWordVorlage.EvrovanJITSelectedValue = UtilString.NZ(KDConnect.SqlConnector.GetOneValue("SELECT TOP 1 WordVorlage FROM WordApp_Dokumente WHERE isnull(Bezeichnung,'')='" & Replace(KDStapelSerienbrief.UserVorlageText, "'", "''") & "'"))
                cmbWordVorlage.EvrovanJITSelectedText = KDStapelSerienbrief.UserVorlageText
                ' Clearing the shared text makes the preset apply once; the next load falls back
                ' to the registry.
                KDStapelSerienbrief.UserVorlageText = Nothing
            End If
        End If

    End Sub

    Private Sub SaveLastSelectedWordvorlage()

        If m_KDStapelOption IsNot Nothing Then
            RegistryStr.SaveSetting(RegistrySection.Kundendienst, "KDStapelSelValWordVorlage", UtilString.NZ(cmbWordVorlage.EvrovanJITSelectedValue))
            RegistryStr.SaveSetting(RegistrySection.Kundendienst, "KDStapelSelTextWordVorlage", UtilString.NZ(cmbWordVorlage.EvrovanJITSelectedText))
        End If

    End Sub

    Private Sub btnVorgabewerte_Vorlagen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorgabewerte_Vorlagen.Click

        ' After the defaults dialog the table is reloaded and the drop-down reset so edited
        ' templates show up.
        VorgabeApp.OpenVorgabewerte("Kundendienst", "Word", True, Nothing, Nothing)

        LoadcmbWordVorlage()
        cmbWordVorlage.ResetDropDown()

    End Sub

#Region "Button Events"

    Private Sub btnVorschau_Click(sender As System.Object, e As System.EventArgs) Handles btnVorschau.Click

        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

        ' Preview is refused for more than one job; a count of zero or one goes on to WordDruck.
        If KDConnect.KD_GetArbeitsaufträgeStapelAnzahl(GetAktuelleStapelErstellOption, True, False) > 1 Then
            MsgBox("Für Word-Vorschau darf nur ein Datensatz selektiert sein.", MsgBoxStyle.Exclamation, "Wordvorschau")
        Else
            WordDruck(True)
        End If

    End Sub

    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click

        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
        WordDruck(False)

    End Sub

#End Region

    Private Sub WordDruck(ByVal Vorschau As Boolean)

        If UtilString.IsStringLeer(cmbWordVorlage.EvrovanJITSelectedValue) Then
            MsgBox("Bitte Vorlage auswählen!", MsgBoxStyle.Exclamation, "Hinweis")
            cmbWordVorlage.Focus()
            Exit Sub
        End If

        Dim ELOÜbergabe As Boolean = False

        If Not Vorschau Then
            ' Preview never archives; printing archives only when the box is both enabled and
            ' checked.
            ELOÜbergabe = chkELOÜbergabe.Enabled AndAlso chkELOÜbergabe.Checked
        End If

        Dim WordVorlage As String = UtilString.NZ(cmbWordVorlage.EvrovanJITSelectedValue)

        Me.Cursor = Cursors.WaitCursor

        Dim KDStapelOption As KDStapelProvider.KDStapelErstellenOption = GetAktuelleStapelErstellOption()
        Dim KDDruckWordProvider As New KDDruckWordProvider(Me)

        ' Sort order and batch option may be Nothing when the parent sub form is not a
        ' KDStapelEingrVorschau.
        Dim Ok As Boolean = KDDruckWordProvider.KDStapel_Drucken(KDStapelOption, GetSortierung, WordVorlage, Vorschau, ELOÜbergabe)
        Me.Cursor = Cursors.Default

        If Ok Then
            ' Due dates, the Regie handover and the refresh run only when the provider reports
            ' success.
            KDConnect.KD_StapelFälligkeitenHochsetzen(KDStapelOption, True)
            Dim oKDRegieProv As New KDRegieProvider : oKDRegieProv.KD_StapelAnRegieÜbergeben(KDStapelOption, True, Nothing)

            StapelShowData()

            ' Brings the Word window to the front once the batch view has been refreshed.
            If KDDruckWordProvider.WordApp IsNot Nothing Then KDDruckWordProvider.WordApp.Activate()
        End If


    End Sub

    ''' <summary>
    ''' Returns Nothing when any step of the parent, sub form or cast chain is missing.
    ''' </summary>
    Private Function GetSortierung() As KDDruckProviderBasis.DruckSortierung
        If m_KDStapelOption IsNot Nothing AndAlso m_KDStapelOption.FormStapelParent IsNot Nothing _
            AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim oStapelEingrVorschau As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If oStapelEingrVorschau IsNot Nothing Then
                Return oStapelEingrVorschau.GetDruckSortierung
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Uses the same lookup chain as GetSortierung and returns Nothing in the same cases.
    ''' </summary>
    Private Function GetAktuelleStapelErstellOption() As KDStapelProvider.KDStapelErstellenOption
        If m_KDStapelOption IsNot Nothing AndAlso m_KDStapelOption.FormStapelParent IsNot Nothing _
            AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim oStapelEingrVorschau As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If oStapelEingrVorschau IsNot Nothing Then
                Return oStapelEingrVorschau.StapelErstellOption
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Reloads the preview sub form so it reflects the raised due dates and the Regie handover.
    ''' </summary>
    Private Sub StapelShowData()
        If m_KDStapelOption IsNot Nothing AndAlso m_KDStapelOption.FormStapelParent IsNot Nothing _
                 AndAlso m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm IsNot Nothing Then
            Dim oStapelEingrVorschau As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If oStapelEingrVorschau IsNot Nothing Then
                oStapelEingrVorschau.ShowData(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike SetAnsicht, setting this does not load the template list.
    ''' </summary>
    Public Property KDStapelOption As Kundendienst.KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal value As Kundendienst.KDStapelOption)
            m_KDStapelOption = value
        End Set
    End Property

    Public Shared Property UserVorlageText As String = Nothing

End Class
