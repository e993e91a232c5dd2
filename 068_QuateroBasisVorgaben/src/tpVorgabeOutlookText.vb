''' <summary>
''' A settings page for the Outlook text: a body with bracketed placeholders, plus subject and
''' location boxes. On load the body is read from three stored pieces joined together. On closing it
''' is written back in 200-character pieces, but only when VorgabeFormSaveValues is set. The three
''' placeholder buttons share one selection dialog, and the shared functions let other code read the
''' stored body or its built-in default.
''' </summary>
Public Class tpVorgabeOutlookText
    Public Const VORGABE_DEFAULT_VALUE_BETREFF As String = "[KdSuchName] [KundenNr] [Beschreibung]"
    Public Const VORGABE_DEFAULT_VALUE_ORT As String = "[KdOrt]"

    ''' <summary>
    ''' Hands the two constants to the subject and location boxes as their VorgabeDefaultValue.
    ''' btnStandard_Click uses the same constants, so changing one here changes both.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtBetreff.VorgabeDefaultValue = VORGABE_DEFAULT_VALUE_BETREFF
        txtOrt.VorgabeDefaultValue = VORGABE_DEFAULT_VALUE_ORT
    End Sub


    Private Sub tpVorgabeOutlookText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadOutlookText()
    End Sub

    Private Sub tpVorgabeOutlookText_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Nothing is written unless VorgabeFormSaveValues is true, so closing otherwise discards
        ' edits, including a reset by btnStandard.
        If VorgabeFormSaveValues Then
            SaveOutlookText()
        End If
    End Sub

    Private Sub LoadOutlookText()
        txtOutlookText.Text = GetVorgabeOutlookText()
    End Sub

    ''' <summary>
    ''' Builds the built-in body: customer number, a blank line, then the address block and phone
    ''' number. Lines are joined with vbNewLine, and there is no trailing line break.
    ''' </summary>
    Public Shared Function GetVorgabeOutlookTextDefaultValue() As String
        Dim text As String
        text = "Kundennummer: [KundenNr]" & vbNewLine
        text += vbNewLine
        text += "Kundenadresse:" & vbNewLine
        text += "[KdName1]" & vbNewLine
        text += "[KdStrasse]" & vbNewLine
        text += "[KdPLZ] [KdOrt]" & vbNewLine
        text += "Telefon: [KdTelefon]"
        Return text
    End Function

    ''' <summary>
    ''' Rebuilds the body by concatenating the three pieces in order. Only the first piece is given
    ''' the built-in text as its fallback argument, so that text can only appear at the start.
    ''' </summary>
    Public Shared Function GetVorgabeOutlookText() As String
        Dim text As String = VorgabeStr.GetVorgabewert("tpOutlookText_1", _
                                                      GetVorgabeOutlookTextDefaultValue())
        text += VorgabeStr.GetVorgabewert("tpOutlookText_2")
        text += VorgabeStr.GetVorgabewert("tpOutlookText_3")
        Return text
    End Function

    ''' <summary>
    ''' Gives the first two keys at most 200 characters each, and the third key gets everything
    ''' after position 400, however long. For 450 characters this stores positions 0–199, 200–399
    ''' and the last 50. Unused keys are written as empty strings so GetVorgabeOutlookText does not
    ''' append leftover pieces from an earlier, longer text.
    ''' </summary>
    Private Sub SaveOutlookText()
        If txtOutlookText.Text.Length <= 200 Then
            VorgabeStr.SaveVorgabewert("tpOutlookText_1", txtOutlookText.Text)
            VorgabeStr.SaveVorgabewert("tpOutlookText_2", "")
            VorgabeStr.SaveVorgabewert("tpOutlookText_3", "")
        ElseIf txtOutlookText.Text.Length <= 400 Then
            VorgabeStr.SaveVorgabewert("tpOutlookText_1", txtOutlookText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_2", txtOutlookText.Text.Substring(200, txtOutlookText.Text.Length - 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_3", "")
        Else
            VorgabeStr.SaveVorgabewert("tpOutlookText_1", txtOutlookText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_2", txtOutlookText.Text.Substring(200, 200))
            VorgabeStr.SaveVorgabewert("tpOutlookText_3", txtOutlookText.Text.Substring(400, txtOutlookText.Text.Length - 400))
        End If
    End Sub

    Private Sub btnPlatzhalterOrt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlatzhalterOrt.Click
        Platzhalter(txtOrt)
    End Sub

    Private Sub btnPlatzhalterBetreff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlatzhalterBetreff.Click
        Platzhalter(txtBetreff)
    End Sub

    Private Sub btnPlatzhalterTermintext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalterTermintext.Click
        Platzhalter(txtOutlookText)
    End Sub

    ''' <summary>
    ''' Lists fixed placeholder names in a one-column DataTable shown by FormData. On OK with a
    ''' selected row, the name is appended in brackets after a space at the end of the box, not at
    ''' the cursor. Cancel or no selection leaves the box unchanged.
    ''' </summary>
    Private Sub Platzhalter(ByVal txtToAdd As TextBox)
        Dim dt As DataTable = New DataTable
        dt.Columns.Add("Felder")
        FeldHinzufügen(dt, "Beschreibung")
        FeldHinzufügen(dt, "Beginn")
        FeldHinzufügen(dt, "Ende")
        FeldHinzufügen(dt, "TerminartBezeichnung")
        FeldHinzufügen(dt, "ProjektNr")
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

        Dim form As Quatero.Basis.Forms.FormData = New Quatero.Basis.Forms.FormData(dt, False, "Terminplaner Platzhalter")
        form.Height = 500
        form.Width = 250
        form.SelectDatenSatzMode = True

        If form.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If form.DataGridView.SelectedRows.Count > 0 Then
                txtToAdd.Text &= " [" & form.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one row under the Felder column, which Platzhalter creates before calling this.
    ''' </summary>
    Private Sub FeldHinzufügen(ByVal dt As DataTable, ByVal FeldName As String)
        Dim dr As DataRow = dt.NewRow()
        dr("Felder") = FeldName
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Restores all three fields to the defaults also used at construction and in
    ''' GetVorgabeOutlookText. Nothing is stored until the page closes with saving enabled.
    ''' </summary>
    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        txtOutlookText.Text = GetVorgabeOutlookTextDefaultValue()
        txtOrt.Text = VORGABE_DEFAULT_VALUE_ORT
        txtBetreff.Text = VORGABE_DEFAULT_VALUE_BETREFF
    End Sub
End Class
