''' <summary>
''' Lets the user build the application path text by inserting address field placeholders. The
''' placeholder button lists fixed address field names in a selection dialog and appends the chosen
''' name, in square brackets, to the path text box. When the form closes, VorgabeFormSaveValues is
''' called.
''' </summary>
Public Class AdrExternerAufruf
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' LoadFormular runs after InitializeComponent, so the designer-created controls already
        ' exist when it is called.
        LoadFormular()
    End Sub

#Region "Formularevents"

    Private Sub AdrExternerAufruf_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues() = True Then
        End If
    End Sub

#End Region

#Region "Konfiguration laden"

    Private Sub LoadFormular()

    End Sub

#End Region

    Private Sub btnPlatzhalter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlatzhalter.Click
        ' The column name Felder must match the one FeldHinzufügen writes and the cell read after
        ' the dialog closes.
        Dim dt As New DataTable
        dt.Columns.Add("Felder")

        FeldHinzufügen(dt, "Nummer")
        FeldHinzufügen(dt, "Gruppe")
        FeldHinzufügen(dt, "SuchName")
        FeldHinzufügen(dt, "UnterGruppe")
        FeldHinzufügen(dt, "Anrede")
        FeldHinzufügen(dt, "Name1")
        FeldHinzufügen(dt, "Name2")
        FeldHinzufügen(dt, "Name3")
        FeldHinzufügen(dt, "Straße")
        FeldHinzufügen(dt, "Land")
        FeldHinzufügen(dt, "PLZ")
        FeldHinzufügen(dt, "Ort")
        FeldHinzufügen(dt, "Telefon")
        FeldHinzufügen(dt, "Fax")
        FeldHinzufügen(dt, "Handy")
        FeldHinzufügen(dt, "eMail")
        FeldHinzufügen(dt, "Website")
        FeldHinzufügen(dt, "IBAN")
        FeldHinzufügen(dt, "BIC")

        FeldHinzufügen(dt, "Userdef1")
        FeldHinzufügen(dt, "Userdef2")
        FeldHinzufügen(dt, "Userdef3")
        FeldHinzufügen(dt, "Userdef4")
        FeldHinzufügen(dt, "Userdef5")
        FeldHinzufügen(dt, "Userdef6")
        FeldHinzufügen(dt, "Userdef7")
        FeldHinzufügen(dt, "Userdef8")
        FeldHinzufügen(dt, "Userdef9")
        FeldHinzufügen(dt, "Userdef10")
        FeldHinzufügen(dt, "Userdef11")
        FeldHinzufügen(dt, "Userdef12")

        ' The dialog shows the table at 250 by 500 pixels, and SelectDatenSatzMode lets the user
        ' pick a row.
        Dim f As New Quatero.Basis.Forms.FormData(dt, False, "Adressen Platzhalter")
        f.Height = 500
        f.Width = 250
        f.SelectDatenSatzMode = True
        If f.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the first selected row is used. Choosing Name1 appends [Name1] to the existing
            ' text, so repeated picks add up.
            If f.DataGridView.SelectedRows.Count > 0 Then
                txtAnwendungspfad.Text += "[" & f.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one row holding FeldName without checking for duplicates, so the list keeps the order
    ''' of the calls.
    ''' </summary>
    Private Sub FeldHinzufügen(dt As DataTable, FeldName As String)
        Dim row = dt.NewRow()
        row("Felder") = FeldName
        dt.Rows.Add(row)
    End Sub

End Class
