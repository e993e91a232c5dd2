' Edits the default texts for planner entries: a subject line, a location and a longer body text,
' all of which may contain bracketed placeholder field names. On Load the body text is rebuilt
' from up to three stored parts, and on FormClosed it is split back into those parts, but only
' when VorgabeFormSaveValues is True. The constructor assigns the subject and location boxes their
' default values. The placeholder buttons open a pick list and append the chosen field in
' brackets. The standard button resets all three boxes to the built-in defaults.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.Forms

Public Class tpVorgabeOutlookText
    Inherits VorgabeForm


    ''' <summary>
    ''' Public defaults for subject and location, used both in the constructor and by the standard
    ''' button; each bracketed token matches a name offered in Platzhalter.
    ''' </summary>
    Public Const VORGABE_DEFAULT_VALUE_BETREFF = "[KdSuchName] [KundenNr] [Beschreibung]"
    Public Const VORGABE_DEFAULT_VALUE_ORT = "[KdOrt]"

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem InitializeComponent()-Aufruf hinzufügen.
        txtBetreff.VorgabeDefaultValue = VORGABE_DEFAULT_VALUE_BETREFF
        txtOrt.VorgabeDefaultValue = VORGABE_DEFAULT_VALUE_ORT

    End Sub

    Private Sub tpVorgabeOutlookText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadOutlookText()
    End Sub

    Private Sub tpVorgabeOutlookText_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Without this flag, edits to the body text are discarded on close.
        If VorgabeFormSaveValues = True Then
            SaveOutlookText()
        End If

    End Sub

    Private Sub LoadOutlookText()

        txtOutlookText.Text = GetVorgabeOutlookText()

    End Sub

    Public Shared Function GetVorgabeOutlookTextDefaultValue() As String

        ' Built-in body text, passed to GetVorgabewert as the fallback for the first stored part
        ' only.
        Return "Kundennummer: [KundenNr]" & ControlChars.NewLine & ControlChars.NewLine & _
               "Kundenadresse:" & ControlChars.NewLine & _
               "[KdName1]" & ControlChars.NewLine & _
               "[KdStrasse]" & ControlChars.NewLine & _
               "[KdPLZ] [KdOrt]" & ControlChars.NewLine & _
               "Telefon: [KdTelefon]"

    End Function

    Public Shared Function GetVorgabeOutlookText() As String

        ' Concatenating the three parts undoes the split made in SaveOutlookText; parts 2 and 3
        ' have no fallback and are appended as returned.
        Dim sTmp As String = VorgabeStr.GetVorgabewert("tpOutlookText_1", GetVorgabeOutlookTextDefaultValue)
        sTmp &= VorgabeStr.GetVorgabewert("tpOutlookText_2")
        sTmp &= VorgabeStr.GetVorgabewert("tpOutlookText_3")

        Return sTmp

    End Function

    Private Sub SaveOutlookText()

        ' Splits the text into 200-character parts. For example, 250 characters give 200 + 50 with
        ' part 3 cleared, and 450 give 200 + 200 + 50. Unused parts are overwritten with "", so a
        ' shorter text is not followed by leftovers from an earlier longer one on the next load.
        ' Any text beyond 400 characters, however long, goes entirely into part 3.
        If Not txtOutlookText.Text.Length > 200 Then
            VorgabeStr.SaveVorgabewert("tpOutlookText_1", txtOutlookText.Text)
            VorgabeStr.SaveVorgabewert("tpOutlookText_2", "")
            VorgabeStr.SaveVorgabewert("tpOutlookText_3", "")
        ElseIf Not txtOutlookText.Text.Length > 400 Then
            VorgabeStr.SaveVorgabewert("tpOutlookText_1", txtOutlookText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_2", txtOutlookText.Text.Substring(200, txtOutlookText.Text.Length - 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_3", "")
        Else
            VorgabeStr.SaveVorgabewert("tpOutlookText_1", txtOutlookText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_2", txtOutlookText.Text.Substring(200, 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_3", txtOutlookText.Text.Substring(400, txtOutlookText.Text.Length - 400))
        End If

    End Sub

    Private Sub btnPlatzhalterOrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterOrt.Click
        Platzhalter(txtOrt)
    End Sub

    Private Sub btnPlatzhalterBetreff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterBetreff.Click
        Platzhalter(txtBetreff)
    End Sub
    
    Private Sub btnPlatzhalterTermintext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterTermintext.Click
        Platzhalter(txtOutlookText)
    End Sub

    ''' <summary>
    ''' Rebuilds the one-column list of placeholder names on every call and lets the user pick one
    ''' row. If the dialog is cancelled or nothing is selected, the target box is left unchanged.
    ''' </summary>
    Private Sub Platzhalter(ByVal txtToAdd As TextBox)

        Dim dt As New DataTable
        dt.Columns.Add("Felder")
        FeldHinzufügen(dt, "Beschreibung")
        FeldHinzufügen(dt, "Beginn")
        FeldHinzufügen(dt, "Ende")
        FeldHinzufügen(dt, "TerminartBezeichnung")
        FeldHinzufügen(dt, "ProjektNr")
        FeldHinzufügen(dt, "Monteur")
        FeldHinzufügen(dt, "Sachbearbeiter")
        FeldHinzufügen(dt, "RegieVorgNr")
        FeldHinzufügen(dt, "KundenNr")

        FeldHinzufügen(dt, "KdSuchName")
        FeldHinzufügen(dt, "KdAnrede")
        FeldHinzufügen(dt, "KdName1")
        FeldHinzufügen(dt, "KdName2")
        FeldHinzufügen(dt, "KdStrasse")
        FeldHinzufügen(dt, "KdPLZ")
        FeldHinzufügen(dt, "KdOrt")
        FeldHinzufügen(dt, "KdTelefon")
        FeldHinzufügen(dt, "KdHandy")
        FeldHinzufügen(dt, "KdFax")
        FeldHinzufügen(dt, "KdBriefanrede")
        FeldHinzufügen(dt, "KdzuHänden")
        FeldHinzufügen(dt, "KdeMail")
        FeldHinzufügen(dt, "KdFahrtzone")

        FeldHinzufügen(dt, "Regie_RECH_KundenNr")
        FeldHinzufügen(dt, "Regie_RECH_Anrede")
        FeldHinzufügen(dt, "Regie_RECH_Name1")
        FeldHinzufügen(dt, "Regie_RECH_Name2")
        FeldHinzufügen(dt, "Regie_RECH_Strasse")
        FeldHinzufügen(dt, "Regie_RECH_Land")
        FeldHinzufügen(dt, "Regie_RECH_PLZ")
        FeldHinzufügen(dt, "Regie_RECH_Ort")
        FeldHinzufügen(dt, "Regie_RECH_Telefon")

        FeldHinzufügen(dt, "Regie_ARB_KundenNr")
        FeldHinzufügen(dt, "Regie_ARB_Anrede")
        FeldHinzufügen(dt, "Regie_ARB_Name1")
        FeldHinzufügen(dt, "Regie_ARB_Name2")
        FeldHinzufügen(dt, "Regie_ARB_Strasse")
        FeldHinzufügen(dt, "Regie_ARB_Land")
        FeldHinzufügen(dt, "Regie_ARB_PLZ")
        FeldHinzufügen(dt, "Regie_ARB_Ort")
        FeldHinzufügen(dt, "Regie_ARB_Telefon")


        Dim fd As New FormData(dt, False, "Terminplaner Platzhalter")
        fd.Height = 500
        fd.Width = 250
        fd.SelectDatenSatzMode = True

        If fd.ShowDialog = Windows.Forms.DialogResult.OK Then
            If fd.DataGridView.SelectedRows.Count > 0 Then
                ' Appends at the end of the text with a leading space, not at the cursor; for
                ' example, picking KdOrt turns "Termin" into "Termin [KdOrt]".
                txtToAdd.Text &= " [" & fd.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds one row to the single "Felder" column; the column must already exist, as it does in
    ''' Platzhalter.
    ''' </summary>
    Private Sub FeldHinzufügen(ByVal dt As DataTable, ByVal FeldName As String)
        Dim dr As DataRow = dt.NewRow
        dr("Felder") = FeldName
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Only the boxes are reset here; the body text is stored again only when the form closes with
    ''' saving enabled.
    ''' </summary>
    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        txtOutlookText.Text = GetVorgabeOutlookTextDefaultValue()
        txtOrt.Text = VORGABE_DEFAULT_VALUE_ORT
        txtBetreff.Text = VORGABE_DEFAULT_VALUE_BETREFF
    End Sub
End Class
