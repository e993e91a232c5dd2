' Provides a settings form for two templates of appointment entries: a multi-line text and a
' location line, both built from bracketed placeholders such as [KdPLZ]. On Load the stored text
' is read back into the text box, and the fields are enabled or disabled to match the active
' checkbox. On close the text is saved only if the base form's save flag is set. Because it is
' stored in pieces of at most 200 characters, saving splits it across three keys and reading joins
' them again.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms

Public Class tpVorgabeGoogleText
    Inherits VorgabeForm

    ''' <summary>
    ''' Default location template, used as the location box's default value, as the fallback when
    ''' reading the stored location, and by the Standard button.
    ''' </summary>
    Public Const VORGABE_DEFAULT_VALUE_ORT As String = "[KdPLZ] [KdOrt], [KdStrasse]"

    Public Sub New()
        InitializeComponent()
        ' Set after InitializeComponent, because txtOrt exists only once the designer code has
        ' run.
        Me.txtOrt.VorgabeDefaultValue = VORGABE_DEFAULT_VALUE_ORT
    End Sub

    Private Sub tpVorgabeGoogleText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The text is loaded before the enabled state is applied, so the box already holds its
        ' value when it may be disabled.
        LoadGoogleText()
        'Felder ausschalten wenn Google-Termin-Eintrag inaktiv
        FelderEnabledSetzen("GoogleText", chkAktiv.Checked)
    End Sub

    Private Sub tpVorgabeGoogleText_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' When VorgabeFormSaveValues is False, edits made in the form are dropped on close.
        If Me.VorgabeFormSaveValues Then SaveGoogleText()
    End Sub


    '--- GoogleText ---------------------------------------------------------------------------
    Private Sub LoadGoogleText()
        Me.txtGoogleText.Text = GetVorgabeGoogleText()
    End Sub

    Public Shared Function GetVorgabeGoogleTextDefaultValue() As String
        ' Each Chr(13) & Chr(10) pair is a Windows line break, so the default text spans several
        ' lines with an empty line after the customer number.
        Return "Kundennummer: [KundenNr]" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Kundenadresse:" & Chr(13) & Chr(10) & "[KdName1]" & Chr(13) & Chr(10) & "[KdStrasse]" & Chr(13) & Chr(10) & "[KdPLZ] [KdOrt]" & Chr(13) & Chr(10) & "Telefon: [KdTelefon]"
    End Function

    Public Shared Function GetVorgabeGoogleTextOrt() As String
        Return VorgabeStr.GetVorgabewert("tpGoogleText_Ort", VORGABE_DEFAULT_VALUE_ORT)
    End Function

    Public Shared Function GetVorgabeGoogleText() As String
        Dim Ret As String
        ' Only the first part has a default, so when nothing is stored the full default text is
        ' returned; parts two and three are appended in order to rebuild texts longer than 200
        ' characters.
        Ret = VorgabeStr.GetVorgabewert("tpGoogleText_1", GetVorgabeGoogleTextDefaultValue())
        Ret = Ret & VorgabeStr.GetVorgabewert("tpGoogleText_2")
        Ret = Ret & VorgabeStr.GetVorgabewert("tpGoogleText_3")
        Return Ret
    End Function

    Private Sub SaveGoogleText()
        ' Parts that are not needed are overwritten with empty strings, so a tail left over from
        ' an earlier, longer text is not appended on the next read.
        If txtGoogleText.Text.Length <= 200 Then
            VorgabeStr.SaveVorgabewert("tpGoogleText_1", txtGoogleText.Text)
            VorgabeStr.SaveVorgabewert("tpGoogleText_2", "")
            VorgabeStr.SaveVorgabewert("tpGoogleText_3", "")
        ElseIf txtGoogleText.Text.Length <= 400 Then
            ' For example, a 250-character text is saved as characters 0–199 in part one and the
            ' remaining 50 in part two.
            VorgabeStr.SaveVorgabewert("tpGoogleText_1", txtGoogleText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("tpGoogleText_2", txtGoogleText.Text.Substring(200, txtGoogleText.Text.Length - 200))
            VorgabeStr.SaveVorgabewert("tpGoogleText_3", "")
        Else
            ' For example, a 450-character text is saved as 200, 200 and 50 characters; part three
            ' takes everything past position 400, with no limit set here.
            VorgabeStr.SaveVorgabewert("tpGoogleText_1", txtGoogleText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("tpGoogleText_2", txtGoogleText.Text.Substring(200, 200))
            VorgabeStr.SaveVorgabewert("tpGoogleText_3", txtGoogleText.Text.Substring(400, txtGoogleText.Text.Length - 400))
        End If
    End Sub

    Private Sub btnPlatzhalterOrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterOrt.Click
        Platzhalter(Me.txtOrt)
    End Sub

    Private Sub btnPlatzhalterTermintext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterTermintext.Click
        Platzhalter(Me.txtGoogleText)
    End Sub

    ''' <summary>
    ''' Builds a one-column table of placeholder names and shows it in a selection dialog. The
    ''' chosen name is then appended in brackets to the end of the given box, not at the cursor
    ''' position.
    ''' </summary>
    Private Sub Platzhalter(ByVal txtToAdd As System.Windows.Forms.TextBox)
        Dim dt As System.Data.DataTable
        Dim FormData As FormData

        dt = New System.Data.DataTable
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

        FormData = New FormData(dt, False, "Terminplaner Platzhalter")
        FormData.Height = 500
        FormData.Width = 250
        FormData.SelectDatenSatzMode = True
        If FormData.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Only the first selected row is used, and a leading space separates the token from
            ' the existing text.
            If FormData.DataGridView.SelectedRows.Count > 0 Then
                'Textbox hinzufügen
                txtToAdd.Text &= " [" & FormData.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expects dt to already have the "Felder" column, which Platzhalter creates before calling
    ''' this.
    ''' </summary>
    Private Sub FeldHinzufügen(ByVal dt As System.Data.DataTable, ByVal FeldName As String)
        Dim dr As System.Data.DataRow
        dr = dt.NewRow()
        dr("Felder") = FeldName
        dt.Rows.Add(dr)
    End Sub

    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        ' Both boxes are reset to their defaults; nothing is stored until the form closes with
        ' saving enabled.
        Me.txtGoogleText.Text = GetVorgabeGoogleTextDefaultValue()
        Me.txtOrt.Text = VORGABE_DEFAULT_VALUE_ORT
    End Sub

    Private Sub chkAktiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAktiv.CheckedChanged
        'Felder ausschalten wenn Termineintrag nicht übertragen wird
        FelderEnabledSetzen("GoogleText", chkAktiv.Checked)
    End Sub
End Class
