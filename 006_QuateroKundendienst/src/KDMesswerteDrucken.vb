' A form for printing or previewing measured values for one tree ID, limited to a date range and
' an optional graphic, using a chosen template. The constructor restores the graphic checkbox and
' template number from the registry and gives the template control its data and local paths.
' Closing the form writes both settings back. Both buttons go through Drucken, which reads the
' date range and passes everything to KDDruckProvider.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Controls

Public Class KDMesswerteDrucken
    ''' <summary>
    ''' Set once in the constructor; the parameterless constructor stores -1, which Drucken passes
    ''' on unchanged.
    ''' </summary>
    Private _MesswerteBaumID As Integer

    Public Sub New()
        Me.New(-1)

    End Sub
    Public Sub New(nMesswerteBaumID As Integer)
        ' This call is required by the designer.
        InitializeComponent()

        _MesswerteBaumID = nMesswerteBaumID

        ' Falls back to False and template 1 when the registry holds no saved value.
        chkGrafikDrucken.Checked = RegistryBool.GetSetting(RegistrySection.AllgemeineEinstellungsFenster, "MesswerteGrafikDrucken", False)
        ctlVorlage.evrovanVorlageNr = RegistryInt.GetSetting(RegistrySection.AllgemeineEinstellungsFenster, "MesswerteVorlageNr", 1)
        ctlVorlage.evrovanDatenpfad = Quatero.Basis.App.ProgPfad.DatenPfad
        ctlVorlage.evrovanLokalerPfad = Quatero.Basis.App.ProgPfad.LokalerPfad
    End Sub
    '---------------------------------------------------------------------------------------
    ' Procedure		: Private Sub KDMesswerteDrucken_FormClosed
    ' Kurzbeschr.	: Speichern der Einstellungen (Grafik drucken, Vorlage)
    '---------------------------------------------------------------------------------------
    '
    Private Sub KDMesswerteDrucken_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, whether or not anything was printed, so the next opening shows the
        ' last choices.
        RegistryBool.SaveSetting(RegistrySection.AllgemeineEinstellungsFenster, "MesswerteGrafikDrucken", chkGrafikDrucken.Checked)
        RegistryInt.SaveSetting(RegistrySection.AllgemeineEinstellungsFenster, "MesswerteVorlageNr", ctlVorlage.evrovanVorlageNr)
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure		: Private Sub btnVorschau_Click
    ' Kurzbeschr.	: Eingerenztes Druck Vorbereiten und als report Vorschau 
    '              : anzeigen 
    '---------------------------------------------------------------------------------------
    '
    Private Sub btnVorschau_Click(sender As System.Object, e As System.EventArgs) Handles btnVorschau.Click
        ' Preview and print share one path and differ only in this flag.
        Drucken(True)
    End Sub

    '---------------------------------------------------------------------------------------
    ' Procedure		: Private Sub btnDrucken_Click
    ' Kurzbeschr.	: Eingerenztes Druck Vorbereiten und drucken
    '---------------------------------------------------------------------------------------
    '
    Private Sub btnDrucken_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub
    '---------------------------------------------------------------------------------------
    ' Procedure		: Private Sub Drucken
    ' Kurzbeschr.	: Messwerte der Eingrenzung drucken bzw. als Vorschau anzeigen
    '---------------------------------------------------------------------------------------
    '
    Private Sub Drucken(Vorschau As Boolean)
        ' The date range is taken before the wait cursor is shown.
        Dim eingrenzung As DateRange = ctlEingDatum.GetEingrenzung()

        Me.Cursor = Cursors.WaitCursor
        ' A new provider is created for each print or preview request.
        Dim objdruckprovider As New KDDruckProvider
        objdruckprovider.Drucken_Messwerte(Vorschau, ctlVorlage.evrovanVorlageNr, _MesswerteBaumID, eingrenzung, chkGrafikDrucken.Checked)

        ' Restores the normal cursor once the provider call has returned.
        Me.Cursor = Cursors.Default
    End Sub
End Class
