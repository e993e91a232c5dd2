' Windows Forms dialog that collects a till range, a date range, a target folder and two export
' switches, then runs DSFinVK_Export.DoExport either once for the whole range or once per calendar
' year. The till and date ranges are checked first, and the dates are widened to whole days. In
' per-year mode, the totals held on DSFinVK_DataHandler are reset after each year's export.
Imports Quatero.Basis.Datentypen
Imports Belletra.Kasse.Daten
Imports Belletra.Kasse.Daten.Belege
Imports Belletra.Kasse.Stammdaten
Imports System.Windows.Forms
Namespace Dsfinvk
Public Class DSFinVK_Export_Form
    ''' <summary>
    ''' Two separately loaded tables give each combo box its own data source, so the two boxes keep
    ''' independent selections instead of sharing one binding position.
    ''' </summary>
    Private dtKassenVon As Kassen.KassenDataTable
    Private dtKassenBis As Kassen.KassenDataTable

    Public Sub New()
        InitializeComponent()
        ' The connection string must be set before the table adapter loads its data.
        KasseConnect.SetDBConnectString(Quatero.Basis.Datenbank.SQLConnect.ConnectionString)

        Dim kassenTableAD = New KassenTableAdapters.KassenTableAdapter
        Me.dtKassenVon = kassenTableAD.GetData
        Me.dtKassenBis = kassenTableAD.GetData
        kassenTableAD = Nothing

        cmbVonKasse.DataSource = Nothing
        cmbVonKasse.DataSource = dtKassenVon
        cmbVonKasse.DisplayMember = "KassenName"
        cmbVonKasse.ValueMember = "KassenNr"

        cmbBisKasse.DataSource = Nothing
        cmbBisKasse.DataSource = dtKassenBis
        cmbBisKasse.DisplayMember = "KassenName"
        cmbBisKasse.ValueMember = "KassenNr"

        ' Default range runs from the start of the current year to the end of today.
        Me.dtpVon.Value = New DateTime(Now.Year, 1, 1, 0, 0, 0)
        Me.dtpBis.Value = New DateTime(Now.Year, Now.Month, Now.Day, 23, 59, 59)
        ' By default the Bis box selects the last till and the Von box the first, so every till is
        ' covered.
        Me.cmbBisKasse.SelectedItem = Me.cmbBisKasse.Items(Me.cmbBisKasse.Items.Count - 1)
        Me.cmbVonKasse.SelectedItem = Me.cmbVonKasse.Items(0)
        ' Calls the handler directly so lblVonKasse shows the value for the initial selection.
        Me.cmbVonKasse_SelectedIndexChanged(Nothing, Nothing)
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' SelectedValue is typed Object, so this compares the two KassenNr values late-bound.
        If (Me.cmbVonKasse.SelectedValue > Me.cmbBisKasse.SelectedValue) Then
            MsgBox("Das Kriterium 'Von Kasse' darf nicht größer sein als das Kriterium 'Bis Kasse'")
            Exit Sub
        End If
        If (Me.dtpVon.Value > Me.dtpBis.Value) Then
            MsgBox("Das Kriterium 'Von Datum' darf nicht größer sein als das Kriterium 'Bis Datum'")
            Exit Sub
        End If

        ' Widens the range to whole days: von starts at 00:00:00 and bis ends at 23:59:59.
        Dim von = New DateTime(Me.dtpVon.Value.Year, Me.dtpVon.Value.Month, Me.dtpVon.Value.Day, 0, 0, 0)
        Dim bis = New DateTime(Me.dtpBis.Value.Year, Me.dtpBis.Value.Month, Me.dtpBis.Value.Day, 23, 59, 59)
        Dim exportOptionen = New FinanzExportOptionen With
            {
                .Kassendaten = Me.check_ExportKassendaten.Checked,
                .Rechnungsdaten = Me.check_ExportRechnungsdaten.Checked
            }

        Dim singleYearExport As Boolean = False
        ' A non-leap year from 1 Jan 00:00 to 31 Dec 23:59:59 spans about 364.99 days and is
        ' exported without asking. A full leap year spans about 365.99 days, so the user is asked.
        If (bis - von).TotalDays > 365 Then
            Select Case Quatero.Basis.Forms.EvrovanMsgBox.Show("Sie haben einen Zeitraum größer als ein Jahr ausgewählt. Soll der Export jedes Jahr einzeln erzeugen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Jedes Jahr einzeln erzeugen",
                       "Export wie angegen erzeugen",
                       "Export-Variante wählen")
                ' Only Yes switches to per-year export; any other answer exports the range as one
                ' block.
                Case Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes
                    singleYearExport = True
            End Select
        End If

        If (singleYearExport = False) Then
            Dim exporter = New DSFinVK_Export()
            ' Target folder name has the form "dd.MM.yyyy bis dd.MM.yyyy" and is appended to the
            ' chosen path after making sure it ends with a backslash.
            Dim path = $"{Quatero.Basis.Datentypen.UtilString.BackslashAnhängen(Me.txtPath.Text)}{von.Day.ToString("00")}.{von.Month.ToString("00")}.{von.Year} bis {bis.Day.ToString("00")}.{bis.Month.ToString("00")}.{bis.Year}"
            exporter.DoExport(Me.cmbVonKasse.SelectedValue, Me.cmbBisKasse.SelectedValue, von, bis, path, exportOptionen)
            exporter = Nothing
        Else
            For year As Integer = von.Year To bis.Year
                Dim vonTmp As DateTime
                Dim bisTmp As DateTime

                ' The first year runs from von to 31 Dec, the last year from 1 Jan to bis, and any
                ' year in between is exported in full. When both dates fall in the same year, only
                ' this first branch runs.
                If (year = von.Year) Then
                    vonTmp = New DateTime(von.Year, von.Month, von.Day, 0, 0, 0)
                    bisTmp = New DateTime(von.Year, 12, 31, 23, 59, 59)
                ElseIf (year = bis.Year) Then
                    vonTmp = New DateTime(bis.Year, 1, 1, 0, 0, 0)
                    bisTmp = New DateTime(bis.Year, bis.Month, bis.Day, 23, 59, 59)
                Else
                    vonTmp = New DateTime(year, 1, 1, 0, 0, 0)
                    bisTmp = New DateTime(year, 12, 31, 23, 59, 59)
                End If

                Dim exporterSingle = New DSFinVK_Export()
                Dim pathSingle = $"{Quatero.Basis.Datentypen.UtilString.BackslashAnhängen(Me.txtPath.Text)}{vonTmp.Day.ToString("00")}.{vonTmp.Month.ToString("00")}.{vonTmp.Year} bis {bisTmp.Day.ToString("00")}.{bisTmp.Month.ToString("00")}.{bisTmp.Year}"
                exporterSingle.DoExport(Me.cmbVonKasse.SelectedValue, Me.cmbBisKasse.SelectedValue, vonTmp, bisTmp, pathSingle, exportOptionen)
                ' Clears the totals kept on DSFinVK_DataHandler so the next year's export does not
                ' start with this year's sums.
                DSFinVK_DataHandler.ResetSummen()
                exporterSingle = Nothing
                GC.Collect()
            Next
        End If

        MsgBox("Der DSFinV-K export wurde abgeschlossen.")
    End Sub

    Private Sub cmbVonKasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVonKasse.SelectedIndexChanged
        ' Any exception from reading or converting SelectedValue is swallowed, and the label keeps
        ' its old text.
        Try
            Me.lblVonKasse.Text = Me.cmbVonKasse.SelectedValue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbBisKasse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBisKasse.SelectedIndexChanged
        Try
            Me.lblBisKasse.Text = Me.cmbBisKasse.SelectedValue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdChosePath_Click(sender As Object, e As EventArgs) Handles cmdChosePath.Click
        Dim dialog = New FolderBrowserDialog()
        dialog.ShowDialog()

        ' Cancelling normally leaves SelectedPath empty, so txtPath keeps its previous value.
        If (Quatero.Basis.Datentypen.UtilString.IsStringLeer(dialog.SelectedPath) = False) Then
            Me.txtPath.Text = Quatero.Basis.Datentypen.UtilString.BackslashAnhängen(dialog.SelectedPath)
        End If
    End Sub

    Private Sub check_ExportKassendaten_CheckedChanged(sender As Object, e As EventArgs) Handles check_ExportKassendaten.CheckedChanged
        ' The till export options can only be edited while the Kassendaten export is checked.
        Me.grpKasseExport.Enabled = Me.check_ExportKassendaten.Checked
    End Sub
End Class
End Namespace
