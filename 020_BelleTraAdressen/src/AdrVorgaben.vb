''' <summary>
''' Derived from VorgabeForm, this form edits address defaults. The constructor builds the designer
''' controls, sets the search-results checkbox default, then fills four combo boxes through
''' LoadFormular, each with numeric codes paired with display texts.
''' </summary>
Public Class AdrVorgaben
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Fallback value the checkbox reports as its default, so it starts unchecked.
    ''' </summary>
    Public Const ADRBAUM_SUCHERGEBNISSE_DEFAULT As Boolean = False

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        chkAdrBaumSuchergebnisse.VorgabeDefaultValue = ADRBAUM_SUCHERGEBNISSE_DEFAULT

        ' Must run after InitializeComponent, because the combo boxes it binds are created there.
        LoadFormular()
    End Sub


    Private Sub AdrStandardwerte_FormClosed(sender As Object,
           e As FormClosedEventArgs) Handles Me.FormClosed

        If Me.VorgabeFormSaveValues = True Then
        End If

    End Sub

    Private Sub LoadFormular()

        ' The string alternates value and label, so "0;SuchName" becomes a row whose Value is 0
        ' and whose Display is SuchName.
        Me.cmbVorgSuchFelder.DataSource =
                Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;SuchName;1;Suchname und Name1;2;Suchname, Name1, Name2")
        ' Column names must match those in the table returned above.
        Me.cmbVorgSuchFelder.DisplayMember = "Display"
        Me.cmbVorgSuchFelder.ValueMember = "Value"


        Me.cmbAdressbaumeigenschaften.DataSource =
                Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;Alle Adresseigenschaften;1;Nur verwendete Eigenschaften")
        Me.cmbAdressbaumeigenschaften.DisplayMember = "Display"
        Me.cmbAdressbaumeigenschaften.ValueMember = "Value"

        Me.cmbAdressbaumansicht.DataSource =
                Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;Nur Adresseigenschaften;1;Kundendienstdaten;2;KIS Daten;3;Kundendienst und KIS Daten")
        Me.cmbAdressbaumansicht.DisplayMember = "Display"
        Me.cmbAdressbaumansicht.ValueMember = "Value"

        Me.cmbAdrBaumSortierung.DataSource =
                Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;Nummer;1;Suchname;2;Name1")
        Me.cmbAdrBaumSortierung.DisplayMember = "Display"
        Me.cmbAdrBaumSortierung.ValueMember = "Value"

    End Sub


End Class
