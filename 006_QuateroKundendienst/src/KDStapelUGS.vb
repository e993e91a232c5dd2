' Builds a UGS export from the current customer-service batch selection. The button handler saves
' the parent form's filter selection, queries the work orders for the batch-creation option taken
' from the preview subform, and writes one row per result into the temporary ArtikelUGS table. It
' then shows the Ugs_Datei_Erzeugen dialog and empties the table again. The KDStapelOption field,
' set through SetAnsicht or the property, must be assigned before the button is used.
Imports Quatero.Artikel.Daten.Sätze
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Kundendienst.Allgemein

Public Class KDStapelUGS
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDStapelForm
#Region "Public"
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    Private Sub KDStapelUGS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Shares the same field as the KDStapelOption property, so either way of setting it feeds the
    ''' button handler.
    ''' </summary>
    Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht
        m_KDStapelOption = nKDStapelOption
    End Sub
#End Region
#Region "Ereignissbehandlungen"
    Private Sub btnUGSErzeugen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUGSErzeugen.Click
        Me.Cursor = Cursors.WaitCursor
        ' Saves the parent's filter selection before the export query runs; this dereferences
        ' m_KDStapelOption, so a null option fails here.
        m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
        Dim datTable As DataTable = KDConnect.KD_GetArbeitsaufträgeStapelUGSExport(GetAktuelleStapelErstellOption(), True)
        If Not datTable Is Nothing AndAlso datTable.Rows.Count > 0 Then
            Dim ArtUGSV As New ArtikelUGS_Verarbeiten
            ' Clearing before filling keeps rows left from an earlier run out of this export.
            ArtUGSV.ArtikelUGSLöschen(True) 'temporäre Tab leeren
            ' Read once and written into every inserted row.
            Dim ProgID As String = Basis.App.Globals.ProgID
            For Each datRowItem As DataRow In datTable.Rows
                Dim sqlIT As New SqlShortInsert("ArtikelUGS")
                sqlIT.AddFeldWithValue("ProgID", ProgID)
                sqlIT.AddFeldWithValue("HKZ", UtilString.NZ(datRowItem("HKZ")))
                sqlIT.AddFeldWithValue("BestellNr", UtilString.NZ(datRowItem("BestellNummer")))
                ' NZ turns database nulls into empty text or zero, so a missing summed quantity is
                ' inserted as 0.
                sqlIT.AddFeldWithValue("Menge", UtilDouble.NZ(datRowItem("SummevonMenge")))
                sqlIT.AddFeldWithValue("HerstellerNr", "")
                sqlIT.AddFeldWithValue("Text1", "")
                sqlIT.AddFeldWithValue("Text2", "")
                sqlIT.Execute()           'Datensatz einfügen
            Next
            Dim UgsFrm As New Ugs_Datei_Erzeugen
            ' The dialog is modal, so the table is cleared only after it closes.
            UgsFrm.ShowDialog()
            ArtUGSV.ArtikelUGSLöschen(True) 'temporäre Tab leeren
        Else
            MsgBox("Keine Ausstattung mit Positionen zum UGS erzeugen in der Auswahl!", MsgBoxStyle.Exclamation, "Kundendienst Stapel UGS erzeugen")
        End If
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "Private"
    ''' <summary>
    ''' Returns Nothing if the option, its parent or the subform is missing, or if the subform is
    ''' not a KDStapelEingrVorschau; that Nothing then goes to the query.
    ''' </summary>
    Private Function GetAktuelleStapelErstellOption() As KDStapelProvider.KDStapelErstellenOption
        If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing AndAlso _
           Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then
            Dim KDStapelEingrVorschau As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
            If Not KDStapelEingrVorschau Is Nothing Then
                GetAktuelleStapelErstellOption = KDStapelEingrVorschau.StapelErstellOption
            End If
        End If
    End Function
#End Region
#Region "Eigenschaften"
    Private m_KDStapelOption As KDStapelOption
    Public Property KDStapelOption() As KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal Value As KDStapelOption)
            m_KDStapelOption = Value
        End Set
    End Property
#End Region   
End Class
