' Provides a dialog that writes article data for one dealer code (HKZ) to a file in one of three
' formats, chosen by the selected tab of Erstellen: a labour-minutes file, a Datanorm file, or a
' CSV export driven by saved field lists in Artikel_ExportKopf and Artikel_ExportFelder. The
' dealer comes from the constructor, the dealer grid at load, or a left click in that grid, and
' each change refills the first and last order numbers on both range tabs. Folder and file name
' come from Dateinamebestimmen, and Start_Click runs the builder for the active tab. Load must run
' first, because it wires m_grdHändler and loads the export list. Option Compare Text makes every
' string comparison here case-insensitive, including tab names and the trailing backslash check.
Option Compare Text

Imports System.ComponentModel

Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Artikel_SqlConnector
Imports Quatero.Artikel.Suchen

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.IxmeTo

Imports Quatero.Basis.Forms

Imports Quatero.Controls


Public Class Artikel_Export
    Inherits Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Folder last chosen in the folder dialog, set to empty when the dialog is cancelled; it is
    ''' handed to the builders as DateiOrdner.
    ''' </summary>
    Private Pfad As String
    ''' <summary>
    ''' Dealer code that limits the Datanorm output, the CSV export and the first and last order
    ''' number lookup.
    ''' </summary>
    Private m_Hkz As String
    ''' <summary>
    ''' Editable result behind grdArtikelFelder, kept so that edits to the Exportieren flags can be
    ''' written back with SaveChanges.
    ''' </summary>
    Private SqlRe_Felder As SqlConnectResult
    ''' <summary>
    ''' WithEvents, so the MouseClick handler is attached only once Load assigns the grid from
    ''' ctlHändlerGrid.
    ''' </summary>
    Private WithEvents m_grdHändler As EvrovanHändlerGridView
    ''' <summary>
    ''' Kept in step with the rdFremd and rdEigen radio buttons and passed to the labour-minutes
    ''' export.
    ''' </summary>
    Private m_MinutenArt As Artikel_DatenHandling.Export.eMinutenArt

    Public Sub ExportcbxSetzenSetzen()
        ExportWahl.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT Artikel_ExportKopf.Nummer,Artikel_ExportKopf.Bezeichnung FROM Artikel_ExportKopf Order By Artikel_ExportKopf.Bezeichnung;")
        ExportWahl.DisplayMember = "Bezeichnung"
        ExportWahl.ValueMember = "Nummer"
    End Sub

    Private Function OrdnerWählen() As String
        Dim ergebnis As DialogResult
        Dim pfad As String = ""

        ergebnis = OrdnerSuchen.ShowDialog()
        If ergebnis = Windows.Forms.DialogResult.OK Then pfad = OrdnerSuchen.SelectedPath

        Return pfad
    End Function

    ''' <summary>
    ''' Finds the first name of the form Datanorm.NNN that does not exist yet, starting at 001, for
    ''' example C:\Datanorm\Datanorm.001, then .002 when .001 exists.
    ''' </summary>
    Private Function NächsteFreieDatanormdatei(ByVal Pfad As String) As String
        Dim Laufnummer As String = "001"
        Dim dummy As String

        ' An empty path gets no separator, so the file names are then relative.
        If UtilString.IsStringLeer(Pfad) = False AndAlso UtilString.Right(Pfad, 1) <> "\" Then
            Pfad += "\"
        End If

        Try
            Do
                dummy = Pfad & "Datanorm." & Laufnummer

                If UtilSystem.FileExist(dummy) = True Then
                    Laufnummer = UtilString.IncString(Laufnummer)

                    ' The counter is tested after it is advanced, so the search gives an empty
                    ' result as soon as it reaches 999.
                    If Laufnummer = "999" Then
                        dummy = ""
                        Exit Do
                    End If
                Else
                    Exit Do
                End If

            Loop

        Catch ex As Exception
            ' Any error while checking files also gives an empty name, which the callers treat as
            ' no file chosen.
            dummy = ""
        End Try

        Return dummy
    End Function
    Private Sub Dateinamebestimmen()
        ' Pfad is overwritten even on cancel, so a cancelled dialog leaves both Pfad and the file
        ' name box empty.
        Pfad = OrdnerWählen()

        Dim Dateiname As String = ""

        If UtilString.IsStringLeer(Pfad) = False Then
            Select Case Erstellen.SelectedTab.Name
                Case "Lohnminuten"
                    ' Labour files have fixed names, so a second run in the same folder writes to
                    ' the same file name again.
                    If rdEigen.Checked Then Dateiname = Pfad & "\EigeneMinuten.txt" Else Dateiname = Pfad & "\FremdMinuten.txt"

                Case "Datanormdatei"
                    Dateiname = NächsteFreieDatanormdatei(Pfad)

                Case "Export"
                    Dateiname = Pfad & "\ArtikelExport.csv"
            End Select
        End If

        Quell_DatanormPfad.Text = Dateiname
    End Sub

    Private Sub Quell_Pfad_Suchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quell_Pfad_Suchen.Click
        Dateinamebestimmen()
    End Sub


    Private Sub grdExportSetzen(ByVal ExportNummer As Integer)
        ' Nothing is loaded when no export is chosen, for example when the export list is empty
        ' and SelectedValue becomes 0.
        If UtilInt.NumLeer(ExportNummer) = True Then Exit Sub

        SqlRe_Felder = Artikel_SqlConnector.SqlConnector.GetDataEdit("SELECT ID,Feldname,Exportieren FROM ARtikel_ExportFelder WHERE ExportNummer=" & ExportNummer)

        grdArtikelFelder.DataSource = SqlRe_Felder.DataTable
        grdArtikelFelder.Columns("ID").Visible = False
    End Sub

    Private Sub LohnDateiErstellen()
        ' The dealer is read from the selected grid row here, not from m_Hkz, and the check
        ' assumes at least one row is selected.
        If UtilString.IsStringLeer(m_grdHändler.SelectedRows(0).Cells("HKZ").Value) Then
            EvrovanMsgBox.Show("Bitte Händler aus Liste auswählen", EvrovanMsgBoxStyle.ButtonOKOnly)
            m_grdHändler.Focus()
            Exit Sub
        End If

        If UtilString.IsStringLeer(Quell_DatanormPfad.Text) Then
            EvrovanMsgBox.Show("Bitte geben Sie einen gültigen Dateinamen an, z.B. C:\Quatero\lohn.txt", EvrovanMsgBoxStyle.ButtonOKOnly)
            Quell_DatanormPfad.Focus()
            Exit Sub
        End If

        ' A missing factor counts as 0, so both an empty and a zero factor are rejected before any
        ' file is written.
        If UtilDouble.NZ(Faktor.Value, 0) = 0 Then
            EvrovanMsgBox.Show("Bitte geben Sie einen gültigen Faktor an, z.B. 1,5", EvrovanMsgBoxStyle.ButtonOKOnly)
            Faktor.Focus()
            Exit Sub
        End If


        Dim Lohn As New Artikel_DatenHandling.Export(m_grdHändler.SelectedRows(0).Cells("HKZ").Value, Quell_DatanormPfad.Text)

        Lohn.Faktor = Faktor.Value
        Lohn.DateiOrdner = Pfad
        Lohn.MinutenArt = m_MinutenArt
        Lohn.LohnminutenDateiErstellen()
    End Sub
    Private Sub DatanormdateiErstellen()
        If UtilString.IsStringLeer(Quell_DatanormPfad.Text) Then
            EvrovanMsgBox.Show("Es wurde kein Dateiname angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        Dim Datanorm As New Artikel_DatenHandling.DatanormErzeugen(Quell_DatanormPfad.Text)

        ' Both bounds use the same code, so the Datanorm file covers only the current dealer.
        Datanorm.VonHkz = m_Hkz
        Datanorm.BisHkz = m_Hkz
        ' The range boxes are passed as they are, even when AlleArtikel has disabled them.
        Datanorm.VonBestellNummer = Von.Text
        Datanorm.BisBestellNummer = Bis.Text
        Datanorm.Vorlaufzeile1 = UtilString.NZ(VorZeile1.Text)
        Datanorm.Vorlaufzeile2 = UtilString.NZ(VorZeile2.Text)
        Datanorm.Vorlaufzeile3 = UtilString.NZ(VorZeile3.Text)

        Datanorm.DatanormDateiErzeugen()
    End Sub

    Private Sub Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Start.Click
        ' Every output, including the CSV export, requires the article editing right.
        If ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Artikel_Bearbeiten) = False Then
            EvrovanMsgBox.Show("Sie haben nicht die Berechtigung um Artikel zu bearbeiten", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        If UtilString.IsStringLeer(Quell_DatanormPfad.Text) Then
            ' With no file name yet, the folder dialog opens once, and a cancel there stops the
            ' run.
            Dateinamebestimmen()
            If UtilString.IsStringLeer(Quell_DatanormPfad.Text) Then
                EvrovanMsgBox.Show("Es wurde kein Dateiname angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
                Exit Sub
            End If
        End If

        ' The cursor is reset only after the builder for the tab returns.
        Me.Cursor = Cursors.WaitCursor

        Select Case Erstellen.SelectedTab.Name
            Case "Lohnminuten"
                LohnDateiErstellen()

            Case "Datanormdatei"
                DatanormdateiErstellen()

            Case "Export"
                ExportDateiErstellen()
        End Select

        Me.Cursor = Cursors.Default
    End Sub

    Public Sub New(ByVal Hkz As String)
        ' Runs the designer setup first; Load later selects this dealer in the grid instead of the
        ' first row.
        Me.New()
        m_Hkz = Hkz
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub ErsterLetzterSetzen()
        ' Quotes in the dealer code are doubled before it goes into the SQL filter; the lowest and
        ' highest order number of that dealer become the default range.
        Dim Erster As String = UtilString.NZ(Artikel_SqlConnector.SqlConnector.DMin("BestellNr", "Artikel", "HKZ='" & Replace(m_Hkz, "'", "''") & "'"))
        Dim Letzter As String = UtilString.NZ(Artikel_SqlConnector.SqlConnector.DMax("BestellNr", "Artikel", "HKZ='" & Replace(m_Hkz, "'", "''") & "'"))

        Von.Text = Erster
        Bis.Text = Letzter

        ' Both tabs get the same range, so switching tabs keeps the bounds consistent.
        Von_Exp.Text = Erster
        Bis_Exp.Text = Letzter
    End Sub

    Private Sub Artikel_Export_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblFaktor.Visible = True
        Faktor.Visible = True

        ' Assigning the WithEvents field here is what attaches the grid MouseClick handler.
        m_grdHändler = ctlHändlerGrid.grdHändler

        ' Without a dealer from the constructor the first grid row becomes the dealer; an empty
        ' grid leaves m_Hkz and the range boxes empty.
        If UtilString.IsStringLeer(m_Hkz) Then
            If m_grdHändler.RowCount > 0 Then
                m_grdHändler.Rows(0).Selected = True
                m_Hkz = m_grdHändler.SelectedRows(0).Cells("HKZ").Value
                ErsterLetzterSetzen()
            End If
        Else
            m_grdHändler.HKZ = m_Hkz
            m_grdHändler.HändlerMarkieren()
            ErsterLetzterSetzen()
        End If


        ExportcbxSetzenSetzen()
        ' Shows the fields of the export that the reloaded list selects first, or nothing if the
        ' list is empty.
        grdExportSetzen(UtilInt.NZ(ExportWahl.SelectedValue, 0))

        rdFremd.Checked = True
        ' Set directly as well, because checking rdFremd raises no event when it is already
        ' checked.
        m_MinutenArt = Artikel_DatenHandling.Export.eMinutenArt.Fremd
    End Sub

    ''' <summary>
    ''' Handles the search buttons of both tabs and writes the picked number into both Von boxes, so
    ''' the tabs share one lower bound; a cancelled search changes nothing.
    ''' </summary>
    Private Sub VonBestSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VonBestSuchen.Click, VonBestSuchen_Exp.Click
        Dim Formular_Finden As New Artikel_FormularControls

        Dim eineBestnr As String = Formular_Finden.Suchen_Dialog_GetBestellnr("", "")

        If UtilString.IsStringLeer(eineBestnr) = False Then
            Von.Text = eineBestnr
            Von_Exp.Text = eineBestnr
        End If
    End Sub
    ''' <summary>
    ''' Same as the lower bound, for the shared upper bound Bis and Bis_Exp.
    ''' </summary>
    Private Sub BisBestSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BisBestSuchen.Click, BisBestSuchen_Exp.Click
        Dim Formular_Finden As New Artikel_FormularControls

        Dim eineBestnr As String = Formular_Finden.Suchen_Dialog_GetBestellnr("", "")

        If UtilString.IsStringLeer(eineBestnr) = False Then
            Bis.Text = eineBestnr
            Bis_Exp.Text = eineBestnr
        End If
    End Sub

    Private Sub AlleArtikel_Export_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleArtikel_Export.CheckedChanged
        Von_Exp.Enabled = Not AlleArtikel_Export.Checked
        Bis_Exp.Enabled = Not AlleArtikel_Export.Checked
        VonBestSuchen_Exp.Enabled = Not AlleArtikel_Export.Checked
        BisBestSuchen_Exp.Enabled = Not AlleArtikel_Export.Checked
    End Sub
    Private Sub AlleArtikel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlleArtikel.CheckedChanged
        Von.Enabled = Not AlleArtikel.Checked
        Bis.Enabled = Not AlleArtikel.Checked
        VonBestSuchen.Enabled = Not AlleArtikel.Checked
        BisBestSuchen.Enabled = Not AlleArtikel.Checked
    End Sub

    ''' <summary>
    ''' Takes the column names of Artikel from one fetched row and stores one field row per column
    ''' for the new export, with Exportieren left at its database default.
    ''' </summary>
    Private Sub NeueFelderlisteAnlegen(ByVal KopfNummer As Integer)
        Dim tbl As DataTable
        Dim Spalte As DataColumn

        tbl = Artikel_SqlConnector.SqlConnector.GetData("SELECT TOP 1 * FROM Artikel")

        ' If Artikel has no rows, no field names are read and the new export has no fields.
        If tbl.Rows.Count > 0 Then
            For Each Spalte In tbl.Columns
                Artikel_SqlConnector.SqlConnector.RunSql("INSERT INTO Artikel_ExportFelder (ExportNummer,FeldName) Values (" & KopfNummer & ",'" & Spalte.ColumnName & "')")
            Next
        End If

        tbl.Clear()
        tbl = Nothing
    End Sub

    Private Sub ExportDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportDazu.Click
        Dim Bez As String
        Dim Art As String
        Dim Tren As String
        Dim KopfNummer As Integer

        Bez = EvrovanEingabeBox.Show("Exportbezeichnung", "Bitte Wert eingeben", "")
        If UtilString.IsStringLeer(Bez) Then
            EvrovanMsgBox.Show("Es wurde keine Bezeichnung angegeben", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        ' Names must be unique, because the header number is looked up again by name right after
        ' the insert.
        If UtilString.IsStringLeer(Artikel_SqlConnector.SqlConnector.DLookUp("Bezeichnung", "Artikel_ExportKopf", "Bezeichnung='" & Replace(Bez, "'", "''") & "'")) = False Then
            EvrovanMsgBox.Show("Die von Ihnen eingegebene Bezeichnung ist schon vorhanden", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        'Wenn erst Datanorm ausgegeben wurde, können so auch andere Formate erstellt werden
        'ohne großen Aufwand.
        Art = "CSV"
        ' Every new export is stored as CSV with a semicolon separator.
        Tren = ";"
        Artikel_SqlConnector.SqlConnector.RunSql("INSERT INTO Artikel_Exportkopf (Bezeichnung,Art,Trennzeichen) Values ('" & Replace(Bez, "'", "''") & "','" & Art & "','" & Tren & "')")

        'Neue KOpfnummer bestimmen
        KopfNummer = Artikel_SqlConnector.SqlConnector.DLookUp("Nummer", "Artikel_ExportKopf", "Bezeichnung='" & Replace(Bez, "'", "''") & "'")

        'Für die neue eingegebene, alle Felder anlegen
        NeueFelderlisteAnlegen(KopfNummer)

        ' Reloads the list so the new header can be selected and its fields shown at once.
        ExportcbxSetzenSetzen()

        ExportWahl.SelectedValue = KopfNummer
        grdExportSetzen(KopfNummer)
    End Sub

    Private Sub ExportWahl_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportWahl.SelectionChangeCommitted
        ' Only fires on a change the user commits, not when SelectedValue is set in code.
        grdExportSetzen(ExportWahl.SelectedValue)
    End Sub

    Private Sub ExportDateiErstellen()
        Dim ArtikelExp_DatenHandling As New Artikel_DatenHandling.Export(m_Hkz, Quell_DatanormPfad.Text)
        Dim ExportNummer As Integer

        ' Writes pending edits of the field grid to the database before ExportAllgemein runs with
        ' the chosen export number.
        If SqlRe_Felder IsNot Nothing Then SqlRe_Felder.SaveChanges()

        ExportNummer = UtilInt.NZ(ExportWahl.SelectedValue)

        ' The same range and dealer as on the export tab are passed, together with the folder from
        ' the last dialog.
        ArtikelExp_DatenHandling.DateiOrdner = Pfad
        ArtikelExp_DatenHandling.VonBestellNummer = Von_Exp.Text
        ArtikelExp_DatenHandling.BisBestellNummer = Bis_Exp.Text

        ArtikelExp_DatenHandling.ExportAllgemein(ExportNummer)

    End Sub

    Private Sub ExportLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportLöschen.Click
        Dim ExportNummer As Integer = UtilInt.NZ(ExportWahl.SelectedValue)

        If UtilInt.NumLeer(ExportNummer) Then
            EvrovanMsgBox.Show("Es wurde kein Export gewählt", EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If

        If EvrovanMsgBox.Show("Möchten Sie den aktulllen Export löschen", EvrovanMsgBoxStyle.ButtonYesNo, "Export löschen", "nicht löschen", "Löschen") = EvrovanMsgBoxResult.EvrovanYes Then
            ' Removes the header first and then its field rows, then reloads the list; the field
            ' grid keeps showing its last content.
            Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Artikel_ExportKopf WHERE Nummer=" & ExportNummer)
            Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Artikel_ExportFelder WHERE ExportNummer=" & ExportNummer)

            ExportcbxSetzenSetzen()
        End If
    End Sub

    Private Sub Markieren_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Markieren.CheckedChanged
        Dim ExportNummer As Integer = UtilInt.NZ(ExportWahl.SelectedValue)
        Dim Wert As Integer = 0

        If Markieren.Checked Then Wert = 1
        ' Sets every field to 1 when checked and to 0 when cleared.
        Artikel_SqlConnector.SqlConnector.RunSql("Update Artikel_ExportFelder SET Exportieren=" & Wert)

        ' Reloads the grid so it shows the values just written by the update.
        grdExportSetzen(ExportNummer)

        If SqlRe_Felder IsNot Nothing Then SqlRe_Felder.SaveChanges()
    End Sub

    Private Sub m_grdHändler_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_grdHändler.MouseClick
        ' HitTest gives a negative row index for clicks on headers or empty space, and those are
        ' ignored.
        Dim Index As Integer = m_grdHändler.HitTest(e.X, e.Y).RowIndex

        If Index < 0 Then Exit Sub

        m_grdHändler.Rows(Index).Selected = True
        ' A left click makes the row the current dealer and refills the range; a right click only
        ' selects the row.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            m_Hkz = m_grdHändler.SelectedRows(0).Cells("HKZ").Value
            ErsterLetzterSetzen()
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            'Popup macht keinen Sinn, da es nur den ausgewählten Händler betrifft.
        End If
    End Sub

    Private Sub Erstellen_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Erstellen.SelectedIndexChanged
        ' Switching to the Datanorm tab proposes the next free file in C:\Datanorm\ but leaves
        ' Pfad unchanged; the other tabs keep the current name.
        If Erstellen.SelectedTab.Name = "Datanormdatei" Then Quell_DatanormPfad.Text = NächsteFreieDatanormdatei("C:\Datanorm\")
    End Sub

    Private Sub rdFremd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdFremd.CheckedChanged
        ' Each handler fires on both check and uncheck, so only the newly checked button sets the
        ' mode.
        If rdFremd.Checked = True Then m_MinutenArt = Artikel_DatenHandling.Export.eMinutenArt.Fremd
    End Sub

    Private Sub rdEigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdEigen.CheckedChanged
        If rdEigen.Checked = True Then m_MinutenArt = Artikel_DatenHandling.Export.eMinutenArt.Eigen
    End Sub

End Class
