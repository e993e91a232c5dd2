Public Class DebiVerwStapelEingrenzung

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFormular()

    End Sub

    Private Sub DebiVerwZahlEingrenzung_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub LoadFormular()

        FormHolderEingrenzung.SubForm = New DebiVerwEingrenzung(False, False)


        ' Prefilled with today even while disabled, so ticking the checkbox gives today as the
        ' default cutoff.
        txtFälligDatum.Text = Date.Today.ToShortDateString()

        cmbMahnfähig.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;alle;1;mahnfähig;2;nicht mahnfähig;3;Mahngebühr offen")
        cmbMahnfähig.DisplayMember = "Display"
        cmbMahnfähig.ValueMember = "Value"

        cmbBankeinzug.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("0;alle;1;mit Bankeinzug;2;ohne Bankeinzug;")
        cmbBankeinzug.DisplayMember = "Display"
        cmbBankeinzug.ValueMember = "Value"



        ' -1 stands for "alle" because 0 is itself a real dunning level.
        cmbMahnstufe.DataSource = Quatero.Controls.ComboBoxWert.GetComboBoxDataTable("-1;alle;0;0;1;1;2;2;3;3;")
        cmbMahnstufe.DisplayMember = "Display"
        cmbMahnstufe.ValueMember = "Value"

        ' CheckedChanged only fires on a change, so the initial state of the date field has to be
        ' set here.
        txtFälligDatum.Enabled = chkFällige.Checked

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    ''' <summary>
    ''' Aktivierung des Feldes für das Fälligkeitsdatum
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub chkFällige_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFällige.CheckedChanged
        txtFälligDatum.Enabled = chkFällige.Checked

    End Sub

    Public Function GetFilter() As DebiFilter

        'die Filterwerte werden kopiert ins Filterobjekt.
        'das Filterobjekt wird zurückgegeben und
        'bei der Sortierung und bei der Datenselektion weiter benötigt. 


        Dim ctrlEingrenzung As DebiVerwEingrenzung = FormHolderEingrenzung.SubForm


        ' The general filter is the base, and the special criteria below are written onto it.
        Dim defaultFilter As DebiFilter = ctrlEingrenzung.GetFilter()

        defaultFilter.Fällig = chkFällige.Checked


        defaultFilter.Bankeinzug = cmbBankeinzug.SelectedValue
        'v = 0  alle
        'v = 1  mit Bankeinzug
        'v = 2  ohne Bankeinzug


        'v = 0  alle
        'v = 1  mahnfähig
        'v = 2  nicht mahnfähig
        'v = 3  Mahngebühr offen
        defaultFilter.Mahnfägig = cmbMahnfähig.SelectedValue


        defaultFilter.MahnstufenOption = cmbMahnstufe.SelectedValue


        ' BisFälligDatum is only overwritten when the checkbox is ticked. Otherwise it keeps the
        ' value that the general filter returned.
        If defaultFilter.Fällig Then
            defaultFilter.BisFälligDatum = txtFälligDatum.Text
        End If



        Return defaultFilter

    End Function

End Class
