' A dialog for choosing an address subgroup from the AdrGruppe table, which hands the chosen
' group, loaded via Nachlesen, to the caller through AdrUnterGruppe. On Load it fills the combo
' box and preselects the choice stored in the user registry. If the "don't show again" checkbox is
' visible and was saved as checked, it selects silently and closes with OK. On FormClosed, any
' result other than OK becomes Cancel, and the checkbox state and group number are written back,
' so the next Load starts from them.
Imports Quatero.Basis.Datentypen

Public Class AdrUnterGruppeAuswahl

    Public Sub New()
        Me.New(False)
    End Sub

    Public Sub New(ByVal nDialogNichtMehrAnzeigenVisible As Boolean)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        DialogNichtMehrAnzeigenVisible = nDialogNichtMehrAnzeigenVisible
    End Sub

    Private Sub AdrUnterGruppeAuswahl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadFormular()
        ' The checkbox is restored after LoadFormular has bound the list, and it defaults to False
        ' when nothing is stored yet.
        Me.chkNichtMehrAnzeigen.Checked = Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.User, "AdrUnterGruppeAuswahl_NichtMehrAnzeigen", False)
        ' The silent path needs a visible checkbox, so with the parameterless constructor a stored
        ' True is ignored and the dialog always shows.
        If DialogNichtMehrAnzeigenVisible AndAlso Me.chkNichtMehrAnzeigen.Checked Then
            SetAdrUnterGruppe()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Me.Activate()
            Me.btnOK.Focus()
        End If
    End Sub

    Private Sub AdrUnterGruppeAuswahl_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The Cancel button and closing the window both end here without OK, so the caller sees
        ' Cancel rather than None.
        If Not Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Basis.Registry.RegistryBool.SaveSetting(Basis.Registry.RegistrySection.User, "AdrUnterGruppeAuswahl_NichtMehrAnzeigen", Me.chkNichtMehrAnzeigen.Checked, False)
        ' The selection is saved even on Cancel, and it passes through UtilInt.NZ so that an empty
        ' selection still gives an integer.
        Basis.Registry.RegistryInt.SaveSetting(Basis.Registry.RegistrySection.User, "AdrUnterGruppeAuswahl_UnterGruppe", UtilInt.NZ(Me.cmbUnterGruppe.SelectedValue))
    End Sub

    Private Sub LoadFormular()
        Me.cmbUnterGruppe.DataSource = AdrConnect.SqlConnector.GetData("SELECT Nummer, Gruppe FROM AdrGruppe")
        Me.cmbUnterGruppe.DisplayMember = "Gruppe"
        Me.cmbUnterGruppe.ValueMember = "Nummer"
        ' If no value is stored, the fallback is whatever the freshly bound combo box currently
        ' has selected.
        Me.cmbUnterGruppe.SelectedValue = Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.User, "AdrUnterGruppeAuswahl_UnterGruppe", UtilInt.NZ(Me.cmbUnterGruppe.SelectedValue))
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SetAdrUnterGruppe()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub SetAdrUnterGruppe()
        ' The group is built from the selected Nummer and filled by Nachlesen before it is
        ' published, so AdrUnterGruppe stays Nothing unless OK or the silent path ran.
        Dim AdrUnterGruppe As New AdresseUnterGruppe(UtilInt.NZ(Me.cmbUnterGruppe.SelectedValue))
        AdrUnterGruppe.Nachlesen()
        Me.AdrUnterGruppe = AdrUnterGruppe
    End Sub

    Public Property DialogNichtMehrAnzeigenVisible() As Boolean
        Get
            Return Me.chkNichtMehrAnzeigen.Visible
        End Get
        Set(ByVal value As Boolean)
            ' The form is 152 pixels tall with the checkbox shown and 129 without it, which
            ' collapses the space the checkbox would use.
            Me.chkNichtMehrAnzeigen.Visible = value
            If Me.chkNichtMehrAnzeigen.Visible Then
                Me.Height = 152
            Else
                Me.Height = 129
            End If
        End Set
    End Property

    Private _AdrUnterGruppe As AdresseUnterGruppe
    Public Property AdrUnterGruppe() As AdresseUnterGruppe
        Get
            Return Me._AdrUnterGruppe
        End Get
        Set(ByVal value As AdresseUnterGruppe)
            Me._AdrUnterGruppe = value
        End Set
    End Property

End Class
