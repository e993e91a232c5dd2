' Lets the user edit, reset and save an individual tooltip template for appointments, and fills
' that template from appointment data. The template is stored as up to five 200-character settings
' pieces: LoadToolTipText joins them on load, and SaveToolTipText splits the edited text again
' when the form closes with saving enabled. The shared GetVorgabeToolTipText(Tm) overload reads
' one row of TpTerminView, adds a generated personnel/equipment list to it, and lets Platzhalter
' replace the [Column] markers in the joined template.
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Adressen.Allgemein

Public Class tpVorgabeToolTipText

#Region "Konstruktor"

    Public Sub New()
        ' Dieser Aufruf ist für Windows Form-Designer erforderlich.
        InitializeComponent()
    End Sub

#End Region


#Region "Form Event Handler"

    ''' <summary>
    ''' The text is loaded before the enabled state is set, so the field status is applied to an
    ''' already filled text box.
    ''' </summary>
    Private Sub tpVorgabeToolTipText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Werte einlesen
        LoadToolTipText()
        'Status der Felder setzen
        FelderStatusSetzen()
    End Sub

    Private Sub tpVorgabeToolTipText_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        'Werte nur dann speichern, wenn das Formular mit OK geschlossen wird
        If VorgabeFormSaveValues Then
            SaveToolTipText()
        End If

    End Sub

#End Region

#Region "Public Methoden für ToolTip Text"


#Region "Load-/Save-Funktionen"
    Private Sub LoadToolTipText()

        ' Shows the saved template joined from all pieces, or the built-in default if the first
        ' piece has no stored value.
        txtInfoText.Text = GetVorgabeToolTipText()

    End Sub

    ''' <summary>
    ''' Each [Name] marker is a column name of TpTerminView. The placeholder button inserts markers
    ''' in this same bracket form.
    ''' </summary>
    Public Shared Function GetVorgabeToolTipTextDefaultValue() As String

        Dim strDefault As String
        strDefault = " Von: [Termin_Anfang] " + vbCrLf _
        + " Bis: [Termin_Ende] " + vbCrLf + vbCrLf _
        + " Personal/Arbeitsmittel " + vbCrLf _
        + " [Termin_PersonalArbeitsmittel] " + vbCrLf + vbCrLf _
        + " -------Arbeitsstelle------- " + vbCrLf _
        + " KdNr: [AbStelle_KdNr] " + vbCrLf _
        + " KdName: [AbStelle_KdName1] " + vbCrLf _
        + " PLZ/Ort: [AbStelle_KdPLZ] [AbStelle_KdOrt] " + vbCrLf _
        + " Strasse: [AbStelle_KdStrasse] " + vbCrLf _
        + " Telefon: [AbStelle_KdTelefon] " + vbCrLf _
        + " --------------------------- " + vbCrLf + vbCrLf _
        + " Beschreibung:  " + vbCrLf _
        + " [Termin_Beschreibung] " + vbCrLf + vbCrLf _
        + " VorgangNr: [Termin_VorgangNr] " + vbCrLf _
        + " ABANummer: [Termin_AbANummer] " + vbCrLf _
        + " WartNummer: [Termin_WatNummer] " + vbCrLf _
        + " ProjektNr: [Termin_ProjektNr] " + vbCrLf _
        + " Sachbearbeiter: [Termin_Sachbearbeiter] " + vbCrLf + vbCrLf _
        + " -------Rechnungsadresse------- " + vbCrLf _
        + " KdNr: [Rech_KdNr] " + vbCrLf _
        + " KdName: [Rech_KdName1] " + vbCrLf _
        + " PLZ/Ort: [Rech_KdPLZ] [Rech_KdOrt] " + vbCrLf _
        + " Strasse: [Rech_KdStrasse] " + vbCrLf _
        + " Telefon: [Rech_KdTelefon] " + vbCrLf _
        + " ------------------------------ "

        Return strDefault
    End Function

    Public Shared Function GetVorgabeToolTipText() As String

        Dim varText As String

        ' Only the first piece falls back to the default text. Pieces 2 to 5 are appended in key
        ' order, so their order must match the split in SaveToolTipText.
        varText = VorgabeStr.GetVorgabewert("TpToolTipText_1", GetVorgabeToolTipTextDefaultValue)
        varText = varText + VorgabeStr.GetVorgabewert("TpToolTipText_2")
        varText = varText + VorgabeStr.GetVorgabewert("TpToolTipText_3")
        varText = varText + VorgabeStr.GetVorgabewert("TpToolTipText_4")
        varText = varText + VorgabeStr.GetVorgabewert("TpToolTipText_5")

        Return varText

    End Function

    ' Erstellt den aktuellen TerminToolTipText mit Platzhalter-Austausch
    Public Shared Function GetVorgabeToolTipText(ByVal Tm As tpTermin) As String

        Dim dt As DataTable

        Dim varText As String
        Dim varTextPA As String

        ' Without a positive project id and running number there is no row to look up, so no
        ' tooltip is built.
        If Tm Is Nothing OrElse Not Tm.ProjektId > 0 OrElse Not Tm.LfdNr > 0 Then
            Return ""
        End If

        'Termin-View laden
        dt = AdrConnect.SqlConnector.GetData("SELECT * FROM TpTerminView WHERE Termin_ProjektId=" & Tm.ProjektId & " AND Termin_LfdNr=" & Tm.LfdNr)

        ' Only row 0 is used for replacement. An appointment with no view row yields an empty
        ' tooltip.
        If dt Is Nothing OrElse dt.Rows.Count <= 0 Then
            Return ""
        End If

        'Personal/Arbeitsmittel erstellen
        varTextPA = ""
        ' The first entry gets the prefix "- " and later ones " - ". Only the last entry has no
        ' trailing line break. For objects A (type X) and B (type Y), the result is "- A (X)" +
        ' CrLf + " - B (Y)".
        Dim varListenZeile As String = "- "
        Dim lst As List(Of Allgemein.tpObjekt) = Tm.GetObjekte()
        Dim zaehler As Integer = 1
        For Each obj As Allgemein.tpObjekt In lst
            If zaehler = lst.Count Then
                varTextPA = varTextPA & varListenZeile & obj.Bezeichnung & " (" & obj.TypBezeichnung & ")"
            Else
                varTextPA = varTextPA & varListenZeile & obj.Bezeichnung & " (" & obj.TypBezeichnung & ")" & vbCrLf
            End If
            varListenZeile = " - "
            zaehler = zaehler + 1
        Next

        'Über vorhandene Daten Platzhalter ersetzten mit Wert
        If Not UtilString.IsStringLeer(varTextPA) Then
            ' Overwrites the column value in memory only, so the placeholder
            ' [Termin_PersonalArbeitsmittel] picks up the generated list. With an empty object
            ' list, the view's own value stays.
            dt.Rows(0)("Termin_PersonalArbeitsmittel") = varTextPA
        End If

        'Text lesen (neu zusammenbauen)
        varText = GetVorgabeToolTipText()

        'Ersetzen
        If Not UtilString.IsStringLeer(varText) Then
            Dim varPlatzh As New Platzhalter(dt)
            ' Date columns such as Termin_Anfang are written with date and time down to minutes.
            varPlatzh.DatumFormat = "dd.MM.yyyy HH:mm"
            varText = varPlatzh.PlatzhalterErsetzen(varText)
            Return varText
        End If

        Return ""

    End Function

#End Region

    ' Indikator, ob ToolTipText aktiv ist
    Public Shared Function IsToolTipTextAktiv() As Boolean
        ' Reads a boolean setting and returns False when no value is stored.
        Return VorgabeBool.GetVorgabewert("Tp_IndividToolTipText", False)
    End Function
#End Region

#Region "Private Methoden "
    ''' <summary>
    ''' All five keys are cleared first, so that a shorter text does not leave stale pieces from an
    ''' earlier, longer save that GetVorgabeToolTipText would still append. Each branch below then
    ''' writes full 200-character pieces plus one remainder piece. For example, a 450-character text
    ''' is stored as 0–199, 200–399 and 400–449 (50 characters).
    ''' </summary>
    Private Sub SaveToolTipText()
        'Bestehende Vorgaben löschen
        VorgabeStr.SaveVorgabewert("TpToolTipText_1", "")
        VorgabeStr.SaveVorgabewert("TpToolTipText_2", "")
        VorgabeStr.SaveVorgabewert("TpToolTipText_3", "")
        VorgabeStr.SaveVorgabewert("TpToolTipText_4", "")
        VorgabeStr.SaveVorgabewert("TpToolTipText_5", "")

        'Text aufteilen und speichern
        'Bis 200 Zeichen speichern
        If txtInfoText.Text.Length <= 200 Then
            VorgabeStr.SaveVorgabewert("TpToolTipText_1", txtInfoText.Text)
        ElseIf txtInfoText.Text.Length <= 400 Then
            'Bis 400 Zeichen speichern
            VorgabeStr.SaveVorgabewert("TpToolTipText_1", txtInfoText.Text.Substring(0, 200))
            ' The remainder starts at index 200 and takes Length − 200 characters, which is at
            ' most 200 in this branch.
            VorgabeStr.SaveVorgabewert("TpToolTipText_2", txtInfoText.Text.Substring(200, txtInfoText.Text.Length - 200))
        ElseIf txtInfoText.Text.Length <= 600 Then
            'Bis 600 Zeichen speichern
            VorgabeStr.SaveVorgabewert("TpToolTipText_1", txtInfoText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_2", txtInfoText.Text.Substring(200, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_3", txtInfoText.Text.Substring(400, txtInfoText.Text.Length - 400))
        ElseIf txtInfoText.Text.Length <= 800 Then
            'Bis 800 Zeichen speichern
            VorgabeStr.SaveVorgabewert("TpToolTipText_1", txtInfoText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_2", txtInfoText.Text.Substring(200, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_3", txtInfoText.Text.Substring(400, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_4", txtInfoText.Text.Substring(600, txtInfoText.Text.Length - 600))
        ElseIf txtInfoText.Text.Length <= 1000 Then
            'Bis 1000 Zeichen speichern
            VorgabeStr.SaveVorgabewert("TpToolTipText_1", txtInfoText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_2", txtInfoText.Text.Substring(200, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_3", txtInfoText.Text.Substring(400, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_4", txtInfoText.Text.Substring(600, 200))
            VorgabeStr.SaveVorgabewert("TpToolTipText_5", txtInfoText.Text.Substring(800, txtInfoText.Text.Length - 800))
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Lists the columns of the view TpTerminView from the SQL Server system tables, in column
    ''' order, so the user can pick a valid placeholder name.
    ''' </summary>
    Private Sub btnPlatzhalter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalter.Click

        'Platzhalter auf Basis TpTerminView ermitteln
        Dim dt As DataTable

        'Termin-View laden
        dt = tpConnect.SqlConnector.GetData(" SELECT syscolumns.name As Felder " & _
           " FROM sysobjects " & _
           "   JOIN syscolumns ON sysobjects.id = syscolumns.id " & _
           "   JOIN systypes ON syscolumns.xtype=systypes.xtype " & _
           "   WHERE sysobjects.xtype='V' AND systypes.name<>'sysname' " & _
           "   AND sysobjects.name='TpTerminView'" & _
           "   ORDER BY sysobjects.name, syscolumns.colid ")

        ' SelectDatenSatzMode is set so the dialog is used to pick a row. Its result is only used
        ' after OK.
        Dim frmDetail As New Basis.Forms.FormData(dt, False, "Termin Platzhalter")
        frmDetail.Height = 500
        frmDetail.Width = 250
        frmDetail.SelectDatenSatzMode = True

        If frmDetail.ShowDialog() = DialogResult.OK Then
            If frmDetail.DataGridView.SelectedRows.Count > 0 Then
                ' Appends the chosen column name at the end of the text, in the same [Name] form
                ' that Platzhalter replaces.
                txtInfoText.Text &= "[" & frmDetail.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If

        End If

    End Sub

    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        ' Replaces the whole edited text with the built-in default. Nothing is stored until the
        ' form closes with saving enabled.
        txtInfoText.Text = GetVorgabeToolTipTextDefaultValue()
    End Sub

    Private Sub chkAktiv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAktiv.CheckedChanged
        FelderStatusSetzen()
    End Sub

    ''' <summary>
    ''' Passes the group name "TptextFelder" and the checkbox state to FelderEnabledSetzen. It runs
    ''' on load and on every checkbox change.
    ''' </summary>
    Private Sub FelderStatusSetzen()
        FelderEnabledSetzen("TptextFelder", chkAktiv.Checked)
    End Sub
End Class
