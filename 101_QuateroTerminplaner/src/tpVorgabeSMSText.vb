' Edits the stored SMS template, which is plain text with placeholder names in square brackets. On
' load, GetVorgabeSMSText joins three stored settings into one text. On close, if
' VorgabeFormSaveValues is True, SaveSMSText splits the text back across those three settings in
' pieces of 200 characters. One button opens a dialog to append a placeholder, and another
' restores the default template.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Public Class tpVorgabeSMSText
    Inherits VorgabeForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub tpVorgabeSMSText_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadSMSText()
    End Sub

    Private Sub tpVorgabeSMSText_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues = True Then
            SaveSMSText()
        End If
    End Sub

    Private Sub LoadSMSText()
        txtSMSText.Text = GetVorgabeSMSText()
    End Sub

    ''' <summary>
    ''' Used both as the fallback when tpSMSText_1 has no stored value and by the reset button.
    ''' </summary>
    Public Shared Function GetVorgabeSMSTextDefaultValue() As String
        Return "Tm:[Beginn];Kd:[KdName1]; [KdStrasse] [KdPLZ] [KdOrt];Bs:[Beschreibung]"
    End Function
    Public Shared Function GetVorgabeSMSText() As String
        ' Only the first part falls back to the default, while parts 2 and 3 are appended just as
        ' GetVorgabewert returns them.
        Dim text As String = VorgabeStr.GetVorgabewert("tpSMSText_1", GetVorgabeSMSTextDefaultValue())
        text &= VorgabeStr.GetVorgabewert("tpSMSText_2")
        text &= VorgabeStr.GetVorgabewert("tpSMSText_3")
        Return text
    End Function
    ''' <summary>
    ''' The first two settings each hold at most 200 characters. For example, a 450-character text
    ''' is stored as characters 0–199, then 200–399, then the remaining 50.
    ''' </summary>
    Private Sub SaveSMSText()
        If txtSMSText.Text.Length <= 200 Then
            VorgabeStr.SaveVorgabewert("tpSMSText_1", txtSMSText.Text)
            ' Parts 2 and 3 are cleared because GetVorgabeSMSText joins all three, so text left
            ' over from an earlier, longer template would otherwise be appended.
            VorgabeStr.SaveVorgabewert("tpSMSText_2", "")
            VorgabeStr.SaveVorgabewert("tpSMSText_3", "")
            Return
        End If

        If txtSMSText.Text.Length <= 400 Then
            VorgabeStr.SaveVorgabewert("tpSMSText_1", txtSMSText.Text.Substring(0, 200))
            VorgabeStr.SaveVorgabewert("tpSMSText_2", txtSMSText.Text.Substring(200, txtSMSText.Text.Length - 200))
            VorgabeStr.SaveVorgabewert("tpSMSText_3", "")
            Return
        End If

        VorgabeStr.SaveVorgabewert("tpSMSText_1", txtSMSText.Text.Substring(0, 200))
        VorgabeStr.SaveVorgabewert("tpSMSText_2", txtSMSText.Text.Substring(200, 200))
        ' The third part takes everything from index 400 on.
        VorgabeStr.SaveVorgabewert("tpSMSText_3", txtSMSText.Text.Substring(400, txtSMSText.Text.Length - 400))
    End Sub

    Private Sub btnPlatzhalter_Click(sender As Object, e As EventArgs) Handles btnPlatzhalter.Click
        ' Builds a one-column table of placeholder names for FormData to show as a pick list.
        Dim dt As New DataTable
        dt.Columns.Add("Felder")

        Call FeldHinzufügen(dt, "Beschreibung")
        Call FeldHinzufügen(dt, "Beginn")
        Call FeldHinzufügen(dt, "Ende")
        Call FeldHinzufügen(dt, "ProjektNr")
        Call FeldHinzufügen(dt, "Sachbearbeiter")
        Call FeldHinzufügen(dt, "RegieVorgNr")
        Call FeldHinzufügen(dt, "KundenNr")
        Call FeldHinzufügen(dt, "KdSuchName")
        Call FeldHinzufügen(dt, "KdAnrede")
        Call FeldHinzufügen(dt, "KdName1")
        Call FeldHinzufügen(dt, "KdName2")
        Call FeldHinzufügen(dt, "KdStrasse")
        Call FeldHinzufügen(dt, "KdPLZ")
        Call FeldHinzufügen(dt, "KdOrt")
        Call FeldHinzufügen(dt, "KdTelefon")
        Call FeldHinzufügen(dt, "KdHandy")
        Call FeldHinzufügen(dt, "KdFax")
        Call FeldHinzufügen(dt, "KdBriefanrede")
        Call FeldHinzufügen(dt, "KdzuHänden")
        Call FeldHinzufügen(dt, "KdeMail")
        Call FeldHinzufügen(dt, "KdFahrtzone")

        Dim formData As New FormData(dt, False, "Terminplaner Platzhalter")
        formData.Height = 500
        formData.Width = 250
        formData.SelectDatenSatzMode = True
        If formData.ShowDialog = Windows.Forms.DialogResult.OK Then
            If formData.DataGridView.SelectedRows.Count > 0 Then
                ' The chosen name is appended to the end in brackets with a leading space, so
                ' picking KdOrt adds " [KdOrt]" wherever the cursor is.
                txtSMSText.Text &= " [" & formData.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If
    End Sub

    Private Sub FeldHinzufügen(dt As DataTable, FeldName As String)
        Dim dr As DataRow = dt.NewRow()
        dr("Felder") = FeldName
        dt.Rows.Add(dr)
    End Sub

    Private Sub btnStandard_Click(sender As Object, e As EventArgs) Handles btnStandard.Click
        ' Only the text box is reset; like any other edit, it is saved on close.
        txtSMSText.Text = GetVorgabeSMSTextDefaultValue()
    End Sub
End Class
