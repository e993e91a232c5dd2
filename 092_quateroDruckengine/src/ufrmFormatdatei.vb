' A WinForms panel that edits the print-layout settings of one row in Auftrag_Formular_Neu: the
' layout file, the cover-sheet file, the report type (list or label) and the number of copies.
' LoadDruckForm reads the row, keeps its two keys in fields and fills the controls, and only then
' attaches the change handlers that set Dirty. SaveDruckForm writes the controls back to the row
' identified by those stored keys, so it depends on a prior LoadDruckForm. RemoveEventHandler
' detaches exactly the handlers attached on load. The designer buttons save pending changes before
' opening the List & Label designer.
Option Compare Text
Imports System.Windows.Forms
Imports Quatero.Basis
Public Class ufrmFormatdatei
    Implements IFormGestaltungLoadSave
    ''' <summary>
    ''' Used as the FormNummer column value in both queries.
    ''' </summary>
    Private intVorlageNr As Integer
    ''' <summary>
    ''' Used as the FormStatus column value in both queries and to choose the designer path and the
    ''' bulk-assignment range.
    ''' </summary>
    Private intFormNummer As Integer
    Public Property Dirty As Boolean Implements IFormGestaltungLoadSave.Dirty
    ''' <summary>
    ''' Shows the cover-sheet design button only when the cover file ends in ".LST". Under Option
    ''' Compare Text, "deck.lst" matches too. The property is written only when it would change.
    ''' </summary>
    Private Sub CheckDeckblattLLVisible()
        If NameDeckblattDatei.Text <> "" Then
            If cmdLLEditDeckblatt.Visible <> (Microsoft.VisualBasic.Right(NameDeckblattDatei.Text, 4) = ".LST") Then
                cmdLLEditDeckblatt.Visible = (Microsoft.VisualBasic.Right(NameDeckblattDatei.Text, 4) = ".LST")
            End If
        Else
            If cmdLLEditDeckblatt.Visible Then
                cmdLLEditDeckblatt.Visible = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' A new cover file name can change whether the cover design button applies, so visibility is
    ''' rechecked here.
    ''' </summary>
    Private Sub DeckblattSetDirty(sender As Object, e As EventArgs)
        Me.Dirty = True
        CheckDeckblattLLVisible()
    End Sub
    Private Sub SetDirty(sender As Object, e As EventArgs)
        Me.Dirty = True
    End Sub

    ''' <summary>
    ''' No validation is done; saving is always allowed.
    ''' </summary>
    Public Function CanSave() As Boolean Implements IFormGestaltungLoadSave.CanSave
        Return True
    End Function

    Public Property DatenProvider As clsBaseLLDatenProvider Implements IFormGestaltungLoadSave.DatenProvider
    ''' <summary>
    ''' The file boxes stretch to fill the width, minus their select button and a 20-pixel margin.
    ''' For example, Width 600, Left 100 and a 30-pixel button give 450. Each edit button then sits
    ''' right of its box, matching the select button's top and height.
    ''' </summary>
    Private Sub ufrmFormatdatei_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        NameFormatdatei.Width = Me.Width - NameFormatdatei.Left - NameFormatdatei.cmdSelectFile.Width - 20
        NameDeckblattDatei.Width = NameFormatdatei.Width
        cmdEdit.Left = NameFormatdatei.Left + NameFormatdatei.Width
        cmdEdit.Height = NameFormatdatei.cmdSelectFile.Height
        cmdEdit.Top = NameFormatdatei.Top
        cmdLLEditDeckblatt.Left = NameDeckblattDatei.Left + NameDeckblattDatei.Width
        cmdLLEditDeckblatt.Height = NameDeckblattDatei.cmdSelectFile.Height
        cmdLLEditDeckblatt.Top = NameDeckblattDatei.Top
    End Sub
    Public Sub LoadDruckForm(ByVal RechnerName As String, ByVal FormNummer As Integer, ByVal VorlageNr As Integer) Implements IFormGestaltungLoadSave.LoadDruckForm
        Dim ds As New DataSet()

        Dim sql As SqlClient.SqlConnection
        sql = New System.Data.SqlClient.SqlConnection(Datenbank.SqlConnect.GetConnectionString())

        ' Reset before filling, so a freshly loaded panel reports no changes.
        Dirty = False
        sql.Open()
        intVorlageNr = VorlageNr
        intFormNummer = FormNummer
        ds = Datenbank.SqlConnect.OpenDataset(sql, "SELECT * " &
                            "FROM Auftrag_Formular_Neu " &
                            "WHERE FormNummer=" & VorlageNr &
                            " AND FormStatus=" & FormNummer)

        ' If no row matches, the controls keep their earlier values, no handlers are attached and
        ' Dirty stays False.
        If ds.Tables(0).Rows.Count > 0 Then
            NameFormatdatei.Text = ds.Tables(0).Rows(0)("Formatdatei").ToString()
            NameDeckblattDatei.Text = ds.Tables(0).Rows(0)("Deckblattdatei").ToString
            ' A BerichtArt of 1 means label and any other value means list, matching the 1/2
            ' written by SaveDruckForm.
            If ds.Tables(0).Rows(0)("BerichtArt") = 1 Then
                blnEtikett.Checked = True
            Else
                blnEtikett.Checked = False
            End If

            blnList.Checked = Not blnEtikett.Checked
            If IsDBNull(ds.Tables(0).Rows(0)("AnzahlKopien")) Then
                AnzahlExemplare.Value = 1
            Else
                ' The stored copy count is raised to at least 1, so a stored 0 shows as 1.
                AnzahlExemplare.Value = Math.Max(ds.Tables(0).Rows(0)("AnzahlKopien"), 1)
            End If

            ' Handlers are attached only after the controls are filled, so the loading itself does
            ' not mark the panel dirty.
            AddHandler NameFormatdatei.FileName.TextChanged, AddressOf SetDirty
            AddHandler NameDeckblattDatei.FileName.TextChanged, AddressOf DeckblattSetDirty
            AddHandler AnzahlExemplare.ValueChanged, AddressOf SetDirty
            AddHandler blnList.CheckedChanged, AddressOf SetDirty
            AddHandler blnEtikett.CheckedChanged, AddressOf SetDirty
        End If


        sql.Close()

        ' Runs on every load, including when no row was found, so the button reflects the current
        ' cover file name.
        CheckDeckblattLLVisible()
    End Sub
    Public Sub SaveDruckForm() Implements IFormGestaltungLoadSave.SaveDruckForm
        Dim ArtNum As Integer
        ' Label maps to 1 and list to 2, the inverse of the mapping in LoadDruckForm.
        If blnEtikett.Checked Then
            ArtNum = 1
        Else
            ArtNum = 2
        End If

        ' Single quotes in file names are doubled so that they stay inside the SQL string
        ' literals.
        Datenbank.SqlConnect.RunSql("UPDATE Auftrag_Formular_Neu " &
                "SET Formatdatei='" & Replace(NameFormatdatei.Text, "'", "''") & "'," &
                "Deckblattdatei='" & Replace(NameDeckblattDatei.Text, "'", "''") & "'," &
                "BerichtArt=" & ArtNum & "," &
                "AnzahlKopien=" & AnzahlExemplare.Value &
                "WHERE FormNummer=" & intVorlageNr & " AND " &
                "FormStatus=" & intFormNummer)
    End Sub

    ''' <summary>
    ''' Must list the same event/handler pairs as LoadDruckForm for the handlers to be detached.
    ''' </summary>
    Public Sub RemoveEventHandler() Implements IFormGestaltungLoadSave.RemoveEventHandler
        RemoveHandler NameFormatdatei.FileName.TextChanged, AddressOf SetDirty
        RemoveHandler NameDeckblattDatei.FileName.TextChanged, AddressOf DeckblattSetDirty
        RemoveHandler AnzahlExemplare.ValueChanged, AddressOf SetDirty
        RemoveHandler blnList.CheckedChanged, AddressOf SetDirty
        RemoveHandler blnEtikett.CheckedChanged, AddressOf SetDirty
    End Sub
    Private Sub blnList_CheckedChanged(sender As Object, e As EventArgs) Handles blnList.CheckedChanged
        Call SetDateiFilter()
    End Sub
    ''' <summary>
    ''' Limits the layout-file picker to the extension of the selected report type: list projects
    ''' use *.lst and label projects use *.lbl.
    ''' </summary>
    Private Sub SetDateiFilter()
        If blnList.Checked Then
            NameFormatdatei.FileFilters = "List & Label Listenprojekt|*.lst"
        Else
            NameFormatdatei.FileFilters = "List & Label Etikettenprojekt|*.lbl"
        End If
    End Sub

    Private Sub blnEtikett_CheckedChanged(sender As Object, e As EventArgs) Handles blnEtikett.CheckedChanged
        Call SetDateiFilter()
    End Sub

    ''' <summary>
    ''' Form numbers from 20000 to 22999 open a separate designer, without saving pending changes
    ''' first. All other numbers save first and then open the List &amp; Label designer with a
    ''' design-time data provider.
    ''' </summary>
    Private Sub cmdEdit_Click(sender As Object, e As EventArgs) Handles cmdEdit.Click
        If intFormNummer >= 20000 AndAlso intFormNummer < 23000 Then

            Dim myPdf As New lorreZo.FormAusdrucke(Basis.Datenbank.SqlConnect.GetConnectionString(), False)
            myPdf.LokalerPfad = modDruckengine.ProgVars.LokalerPfad
            myPdf.Datenpfad = modDruckengine.ProgVars.DatenPfad
            myPdf.OpenDesign(intFormNummer, intVorlageNr)
        Else
            Dim DruckClass As New clsDruckAllgemein(clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Entwurfsansicht, modDruckengine.ProgVars.DatenPfad, modDruckengine.ProgVars.LokalerPfad)
            ' Writes the current file names to the database before the designer opens, then clears
            ' the flag so they are not saved again needlessly.
            If _Dirty Then
                Call SaveDruckForm()
                _Dirty = False
            End If
            DruckClass.OpenDesign(Me.Handle, GetDatenProviderFürEntwurf(intFormNummer, intVorlageNr))
        End If
    End Sub

    Public Property IntellisenseBox As IntellisenseListBox = Nothing Implements IFormGestaltungLoadSave.IntellisenseBox

    Public Property SchachtEinstellungen As clsBaseDruckerSchacht Implements IFormGestaltungLoadSave.SchachtEinstellungen

    Private Sub FormatdateiFürAlleFormulareVerwendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormatdateiFürAlleFormulareVerwendenToolStripMenuItem.Click
        FormatdateiAlleFormulare()
    End Sub

    Private Sub FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem.Click
        FormatdateiAlleFormulareGleicheVorlage()
    End Sub
    ''' <summary>
    ''' Only applies to form numbers from 10 to 120. Passes 0 where the same-template variant passes
    ''' intVorlageNr.
    ''' </summary>
    Private Sub FormatdateiAlleFormulare()
        If intFormNummer >= 10 And intFormNummer <= 120 Then
            FormatdateiEintragen(Datenbank.SqlConnect.GetSqlCon(), NameFormatdatei.FileName.Text, 0)
        End If
    End Sub
    Private Sub FormatdateiAlleFormulareGleicheVorlage()
        If intFormNummer >= 10 And intFormNummer <= 120 Then
            FormatdateiEintragen(Datenbank.SqlConnect.GetSqlCon(), NameFormatdatei.FileName.Text, intVorlageNr)
        End If
    End Sub

    Private Sub cmdLLEditDeckblatt_Click(sender As Object, e As EventArgs) Handles cmdLLEditDeckblatt.Click

        ' The extension check is repeated here so the designer opens only for a ".LST" cover file,
        ' whatever the button's state.
        If NameDeckblattDatei.Text <> "" AndAlso Microsoft.VisualBasic.Right(NameDeckblattDatei.Text, 4) = ".LST" Then
            Dim DruckClass As New clsDruckAllgemein(clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Entwurfsansicht, modDruckengine.ProgVars.DatenPfad, modDruckengine.ProgVars.LokalerPfad)

            Dim DatenProvider As clsBaseLLDatenProvider = GetDatenProviderFürEntwurf(intFormNummer, intVorlageNr)

            If _Dirty Then
                Call SaveDruckForm()
                _Dirty = False
            End If

            ' Flags the provider to use the cover-sheet file instead of the layout file before the
            ' designer opens.
            DatenProvider.UseDeckblattDatei = True
            DruckClass.OpenDesign(Me.Handle, DatenProvider)


        End If
    End Sub
End Class
