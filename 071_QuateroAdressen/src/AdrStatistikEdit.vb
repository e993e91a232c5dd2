' Builds a small editor for one Adressenstatistik row: it reads the row by ID through an editable
' query, adds a new row for the address when none matches, binds six text boxes to the row's
' columns and writes the changes back through the same query result when saving.
Imports Quatero.Basis.Datenbank

''' <summary>
''' Edits one statistics row of the address (table Adressenstatistik); ID -1 makes a new one.
''' DialogResult is OK once the row is saved.
''' </summary>
Public Class AdrStatistikEdit
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private ReadOnly m_SqlRe As SqlConnectResult
    Private ReadOnly pnlFelder As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
    Private ReadOnly btnSpeichern As New Button With {.Text = "Speichern", .Dock = DockStyle.Bottom}

    Public Sub New(ByVal nAdresse As Adresse, ByVal nStatistikID As Integer)
        MyBase.New()
        Text = "Statistik " & nAdresse.Nummer
        Size = New Size(420, 360)
        Controls.Add(pnlFelder)
        Controls.Add(btnSpeichern)
        Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT * FROM Adressenstatistik WHERE ID=@ID"
        cmd.Parameters.AddWithValue("@ID", nStatistikID)
        ' The edit result keeps the query and its table together, so SaveChanges can later write
        ' the bound rows back.
        m_SqlRe = AdrConnect.SqlConnector.GetDataEdit(cmd)
        Dim dt As DataTable = m_SqlRe.DataTable
        ' No row for the ID, as with -1: a new row is added with the address's group and number
        ' and today as its date.
        If dt.Rows.Count = 0 Then
            Dim r As DataRow = dt.NewRow()
            r("AdrGruppe") = CInt(nAdresse.Gruppe)
            r("AdrNummer") = nAdresse.Nummer
            r("Datum") = Date.Today
            dt.Rows.Add(r)
        End If
        For Each Feld In {"Datum", "VorgangsNr", "RechnungsNr", "Bezeichnung", "Netto", "Brutto"}
            Dim txt As New TextBox With {.Name = "txt" & Feld, .Width = 240}
            ' Formatting is enabled, so date and number columns are shown and parsed through the
            ' binding.
            txt.DataBindings.Add("Text", dt, Feld, True)
            pnlFelder.Controls.Add(New Label With {.Text = Feld, .AutoSize = True})
            pnlFelder.Controls.Add(txt)
        Next
        AddHandler btnSpeichern.Click, Sub()
                                           ' Validate and EndCurrentEdit push a value still being
                                           ' typed into the DataRow; without them the last edit
                                           ' would be missing from the save.
                                           Validate()
                                           BindingContext(dt).EndCurrentEdit()
                                           ' When saving fails the dialog stays open with its
                                           ' values, and DialogResult is not set.
                                           If m_SqlRe.SaveChanges() Then
                                               DialogResult = DialogResult.OK
                                               Close()
                                           End If
                                       End Sub
    End Sub

End Class
