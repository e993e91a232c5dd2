' Part of the project order search form: it writes the result grid to a semicolon-separated file
' in the local program folder, starts the Excel export from its button, and gives the search box a
' right-click popup that opens the search-field setup dialog. The "continue search" button reruns
' the search with detail search switched on. A DataGridViewColumn type here uses its own cell type
' as the template for new cells.
Imports System.Data.SqlClient
Imports Quatero.Projektauftrag.Datenzugriff
Imports evrovanBasisDatentypen = Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis
Imports Quatero.Basis.Forms

Partial Public Class frmProjektauftragSuchen
    Inherits Quatero.Basis.Forms.EvrovanForm

    Private Delegate Sub ProjektKopfdatenSuche(ByVal AuftragStatus As Integer, ByVal ListeBearbStatus As String, ByVal Suchbegriffe As String)
    Private Delegate Sub SuchErgebnisAnzeigen(ByVal Suchart As String)

    Private Function ExportToCSV() As String
        ' The timestamp in the name has 14 digits; "hh" is the 12-hour clock, so an export at 2 pm
        ' writes 02.
        Dim Filename As String = IO.Path.Combine(App.ProgPfad.LokalerPfad, String.Concat("ExportVorgangsuche_", Format(Date.Now, "yyyyMMddhhmmss"), ".csv"))
        Dim nRetVal As String = ""
        ' FreeFile gives an unused file number for the legacy VB file functions used below.
        Dim hFile As Integer = FreeFile()
        Try
            FileOpen(hFile, Filename, OpenMode.Output)
            Try
                ' The header has 21 quoted captions, and the row loop writes its 21 fields in the
                ' same order, so any change must be made in both.
                PrintLine(hFile, """Quelle"";""Datum"";""AuftragNr"";""Auftragstatus"";""Bearbeitungsstatus"";" & _
                                  """Bezeichnung"";""Gewerk"";""Kunde"";""Projekt"";""Bauherr"";""Postanschrift"";" & _
                                  """Angebotnr."";""Rechnungnr."";""ABRechnungnr."";""Sachbearbeiter"";""Verkäufer"";" & _
                                  """Bauleiter"";""Datum Angebot"";""Datum Auftrag"";""Datum Rechnung"";""Datum ABRechnung""")
                ' Rows are read from the grid's binding source and written in the order it lists
                ' them.
                Dim nBindingSource As BindingSource = TryCast(ResultList.DataSource, BindingSource)
                For Each rowView As Object In nBindingSource
                    ' Each field is read by column name and quoted. SuchnameAdr1 to SuchnameAdr4
                    ' fill the Kunde, Projekt, Bauherr and Postanschrift columns.
                    PrintLine(hFile, """" & rowView("Herkunft") & """;""" & rowView("Datum") &
                              """;""" & rowView("ProjektNr") & """;""" & rowView("StatusText") &
                              """;""" & rowView("Bearbeitungsstatus") & """;""" & rowView("Bezeichnung") &
                              """;""" & rowView("Gewerk") & """;""" & rowView("SuchnameAdr1") &
                              """;""" & rowView("SuchnameAdr2") & """;""" & rowView("SuchnameAdr3") &
                              """;""" & rowView("SuchnameAdr4") & """;""" & rowView("AngebotNr") &
                              """;""" & rowView("RechnungNr") & """;""" & rowView("ABRechnungNr") &
                              """;""" & rowView("Sachbearbeiter") & """;""" & rowView("Verkäufer") &
                              """;""" & rowView("Bauleiter") & """;""" & rowView("DruckDatumAngebot") &
                              """;""" & rowView("DruckDatumAuftrag") & """;""" & rowView("DruckDatumRechnung") &
                              """;""" & rowView("DruckDatumABRechnung") & """")
                Next
            Catch ex As Exception
            End Try
            ' The inner Catch ignores errors while rows are written, so the file is still closed
            ' and its path is returned.
            FileClose(hFile)
            nRetVal = Filename
        Catch ex As Exception
        End Try
        ' The result is "" when opening or closing the file failed.
        Return nRetVal
    End Function

    Private Sub cmdExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelExport.Click
        ListeNachExcel()
    End Sub

    Private Sub Suchbegriff_MouseDown(sender As Object, e As MouseEventArgs) Handles Suchbegriff.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Suchbegriff.ContextMenu = New ContextMenu
            Dim nPopupMenu As New PopUp(sender)

            nPopupMenu.AddItem("Suchfelder festlegen", AddressOf SuchfelderFestlegen)
            nPopupMenu.Show()
        End If
    End Sub

    Private Sub SuchfelderFestlegen()
        Dim objForm As New frmSuchfelderFestlegen
        objForm.ShowDialog(Me)
    End Sub

    Private Sub cmdWeiterSuchen_Click(sender As System.Object, e As System.EventArgs) Handles cmdWeiterSuchen.Click
        ' Detail search is checked first so that Suchen runs in detail mode.
        blnDetailSuche.Checked = True
        Me.Suchen()
    End Sub
End Class

Public Class evrovanProjektRegieWartungGridViewAnzeige
    Inherits DataGridViewColumn

    Public Sub New()
        ' The base column gets an instance of the custom cell as its template, so new cells in
        ' this column copy it.
        MyBase.New(New evrovanProjektRegieWartungGridViewBox)
    End Sub

    Public Overrides Property CellTemplate As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(value As System.Windows.Forms.DataGridViewCell)
            ' Ensure that the cell used for the template is a evrovanProjektRegieWartungGridViewBox.
            If (value IsNot Nothing) AndAlso _
                Not value.[GetType]().IsAssignableFrom(GetType(evrovanProjektRegieWartungGridViewBox)) Then
                ' A non-null template whose type fails the check is rejected; Nothing is passed on
                ' unchanged.
                Throw New InvalidCastException("keine evrovanProjektRegieWartungGridViewBox übergeben")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

End Class
