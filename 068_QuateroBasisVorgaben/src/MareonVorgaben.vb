''' <summary>
''' Settings form for the dealer list, the work-order text placement choice, the portal address and
''' several attachment paths. The constructor fills the lists and sets default values only after
''' InitializeComponent has created the controls. The shared path functions give the upload and
''' download defaults, built from the data database path.
''' </summary>
Public Class MareonVorgaben

#Region "Konstruktor"

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormualar()

        ' The client upload field gets the same default as the server upload field.
        txtAnhangHochladPfad.VorgabeDefaultValue = GetAnhangHochladPfadDefaultValue()
        txtAnhangHochladenVorgangDetailPfad.VorgabeDefaultValue = GetVorgangDetailsPfadDefaultValue()
        txtAnhangHochladPfadClient.VorgabeDefaultValue = GetAnhangHochladPfadDefaultValue()
        txtAnhangHerunterladPfad.VorgabeDefaultValue = GetAnhangHerunterladPfadDefaultValue()

    End Sub

    Public Sub LoadFormualar()
        ' The query's two columns match the two column names, with one width given for each.
        cmbMareonHändler.MehrspaltigeComboBoxSetzen("SELECT Nummer, Name FROM Händler", 2, {"Nummer", "Name"}, "75;200", False)

        ' The string alternates value and display text, giving choices 0, 1 and 2.
        cmbRegieTextbelegung.DataSource = Global.Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;In durchzuführende Arbeiten;1;In externe Bemerkung;2;In durchzuführende Arbeiten und externe Bem.")
        cmbRegieTextbelegung.DisplayMember = "Display"
        cmbRegieTextbelegung.ValueMember = "Value"

    End Sub

#End Region

    Private Sub btnStandard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        txtPortalURL.Text = txtPortalURL.VorgabeDefaultValue
    End Sub

    Public Shared Function GetAnhangHochladPfadDefaultValue() As String

        ' The subfolder is joined directly to the data path, so the result ends with a backslash.
        Return Basis.IxmeTo.utilDienst.getDatenDbPath & "Regieauftrag\"

    End Function

    Public Shared Function GetAnhangHerunterladPfadDefaultValue() As String

        Return Basis.IxmeTo.utilDienst.getDatenDbPath & "MareonDokumente\"

    End Function

    Public Shared Function GetVorgangDetailsPfadDefaultValue() As String

        ' Unlike the other defaults, this path does not depend on the data database path.
        Return "\FILES\"

    End Function

    Private Sub GroupBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub VorgabeTextBox1_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles VorgabeTextBox1.MaskInputRejected

    End Sub

    Private Sub VorgabeTextBox2_MaskInputRejected(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles VorgabeTextBox2.MaskInputRejected

    End Sub
End Class
