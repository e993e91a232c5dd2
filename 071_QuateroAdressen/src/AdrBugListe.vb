' Shows the open entries (Erledigt = 0) of the AdrBugListe table in an editable grid, either all
' of them or only those for the current user, "Alle" or nobody. Only one window exists at a time:
' Create reuses the shared instance and reloads it, and FormClosed clears it. ShowData fills
' m_SqlRe through GetDataEdit and binds its table via bsBugs to grdBugs. Almost every user action
' calls Save to write m_SqlRe back and then ShowData to reload. Customer number, name and phone
' are filled from an address lookup, either from the search button column or by typing a number.
Option Explicit On
Imports System.Windows.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis

Public Class AdrBugListe

    ''' <summary>
    ''' The shared instance is Nothing until Create runs. FormClosed sets it back to Nothing.
    ''' </summary>
    Private Shared m_FormBugListe As AdrBugListe = Nothing

    Public Shared Function IsCreated() As Boolean
        Return m_FormBugListe IsNot Nothing
    End Function
    ''' <summary>
    ''' A new form is built only when none exists, but ShowData always runs, so an already open
    ''' window is reloaded. Showing the returned form is left to the caller.
    ''' </summary>
    Public Shared Function Create() As AdrBugListe
        If m_FormBugListe Is Nothing Then
            m_FormBugListe = New AdrBugListe
        End If
        m_FormBugListe.ShowData()

        Return m_FormBugListe
    End Function
    Private Property IsActive As Boolean = False
    ''' <summary>
    ''' Holds the table and adapter from the last successful GetDataEdit. It stays Nothing until the
    ''' first load, and Save writes nothing while it is Nothing.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult
    Private m_ParenForm As AdrMain

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem Aufruf InitializeComponent() hinzu.
        LoadFormular()
    End Sub
    ''' <summary>
    ''' Restores the "all / mine" toggle from the registry, defaulting to "mine". The Zustaendiger
    ''' combo column lists resources that are program users plus 'Alle'. Bezeichnung is both display
    ''' and value member, so the cell stores the plain name.
    ''' </summary>
    Private Sub LoadFormular()

        If RegistryBool.GetSetting(RegistrySection.Options, "AlleBugsAnzeigen", False) = True Then
            btnAlleBugs.Checked = True
            btnMeineBugs.Checked = False
        Else
            btnAlleBugs.Checked = False
            btnMeineBugs.Checked = True
        End If

        CType(Me.grdBugs.Columns("Zustaendiger"), DataGridViewComboBoxColumn).DataSource = AdrConnect.SqlConnector.GetData("SELECT pm_Ressourcen.Bezeichnung FROM pm_Ressourcen WHERE (((pm_Ressourcen.IstProgBenutzer)<>0)) OR (((pm_Ressourcen.Bezeichnung)='Alle')) ORDER BY pm_Ressourcen.Bezeichnung")
        CType(Me.grdBugs.Columns("Zustaendiger"), DataGridViewComboBoxColumn).DisplayMember = "Bezeichnung"
        CType(Me.grdBugs.Columns("Zustaendiger"), DataGridViewComboBoxColumn).ValueMember = "Bezeichnung"
    End Sub
    Public Sub ShowData(Optional ByVal _Update As Boolean = False)
        Try

            ' An edit in progress returns at once, so a reload cannot discard what the user is
            ' typing.
            Dim _CurrentCell As DataGridViewCell = grdBugs.CurrentCell
            If _CurrentCell IsNot Nothing Then
                If _CurrentCell.IsInEditMode Then
                    Exit Sub
                End If
            End If
            Dim Sql As String
            Dim Zustaendiger As String = ""
            If btnMeineBugs.Checked = True Then
                ' Apostrophes are doubled so the user name stays a valid SQL literal, e.g. O'Neil
                ' becomes O''Neil.
                Zustaendiger = " AND (Zustaendiger='" & Replace(ZugriffRecht.GetCurrentUserName, "'", "''") & "' OR Zustaendiger='" & "Alle" & "' OR Zustaendiger IS NULL) "
            End If
            Sql = "SELECT * FROM AdrBugListe WHERE Erledigt = 0 " & Zustaendiger
            ' Once a table is loaded, the query runs once to compare. If the row count matches and
            ' every fresh row has a field-equal row in the current table, the method returns
            ' without rebinding, and the grid keeps its position. Example: 5 rows on both sides
            ' but one changed Bemerkung; Except yields that row, so the grid is reloaded.
            If m_SqlRe IsNot Nothing Then
                Dim dt As DataTable = AdrConnect.SqlConnector.GetData(Sql)
                If dt.Rows.Count = m_SqlRe.DataTable.Rows.Count Then
                    Dim dr = dt.AsEnumerable.Except(m_SqlRe.DataTable.AsEnumerable, DataRowComparer.Default)
                    If Not dr.Any Then
                        Exit Sub
                    End If
                End If

            End If
            ' Saving must come before m_SqlRe is replaced, otherwise unsaved changes in the old
            ' table are lost. No caller here passes True; each calls Save itself first.
            If _Update = True Then
                Save()
            End If

            m_SqlRe = AdrConnect.SqlConnector.GetDataEdit(Sql)
            ' After a save, ADO.NET then marks written rows as unchanged, so the next SaveChanges
            ' does not write them again.
            m_SqlRe.DataAdapter.AcceptChangesDuringUpdate = True

            ' These defaults fill rows created by bsBugs.AddNew, e.g. a new entry gets the current
            ' user as Erfasser, "Alle" as Zustaendiger and 0 for Erledigt.
            m_SqlRe.DataTable.Columns("Erfasser").DefaultValue = ZugriffRecht.GetCurrentUserName
            m_SqlRe.DataTable.Columns("Datum").DefaultValue = Date.Now
            m_SqlRe.DataTable.Columns("KundenNr").DefaultValue = 0
            m_SqlRe.DataTable.Columns("Bemerkung").DefaultValue = ""
            m_SqlRe.DataTable.Columns("Zustaendiger").DefaultValue = "Alle"
            m_SqlRe.DataTable.Columns("Erledigt").DefaultValue = 0
            m_SqlRe.DataTable.Columns("Kunde").DefaultValue = ""
            m_SqlRe.DataTable.Columns("Telefon").DefaultValue = ""

            Me.grdBugs.AutoGenerateColumns = False

            ' Detaches the previous table before the freshly loaded one is bound.
            bsBugs.DataSource = Nothing
            bsBugs.DataSource = m_SqlRe.DataTable
            bNavBugs.BindingSource = bsBugs

            ' The height defaults to 50 and is set before binding so the generated rows use it.
            Me.grdBugs.RowTemplate.Height = RegistryInt.GetSetting(RegistrySection.OptionsLang, "Adr_Bugliste_RowHeight", 50)
            Me.grdBugs.DataSource = bsBugs
            Me.grdBugs.Columns("ID").Visible = False
            Me.grdBugs.Columns("Bemerkung").DefaultCellStyle.WrapMode = DataGridViewTriState.True
            Me.grdBugs.Columns("Erfasser").ReadOnly = True
            Me.grdBugs.Columns("Kunde").ReadOnly = True
            Me.grdBugs.Columns("Datum").ReadOnly = True
            Me.grdBugs.Columns("Telefon").ReadOnly = True

            Me.grdBugs.LoadOptions()

        Catch ex As Exception
            ' Any failure is only reported, and the grid keeps its previous content.
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Sub
    ''' <summary>
    ''' Persists row height and grid layout. EndEdit then pushes the current row's pending values
    ''' into the DataTable before SaveChanges writes them.
    ''' </summary>
    Private Sub Save()
        RegistryInt.SaveSetting(RegistrySection.Options, "Adr_Bugliste_RowHeight", Me.grdBugs.RowTemplate.Height, 50)
        grdBugs.SaveOptions()
        If m_SqlRe IsNot Nothing Then
            bsBugs.EndEdit()
            m_SqlRe.SaveChanges()
        End If
    End Sub
    ''' <summary>
    ''' Returns the landline first and falls back to the mobile number. It returns "" for Nothing or
    ''' when both are empty.
    ''' </summary>
    Private Function getTelNr(ByVal objadr As Adresse) As String

        If objadr IsNot Nothing Then
            If Not String.IsNullOrEmpty(objadr.Telefon) Then
                Return objadr.Telefon
            End If
            If Not String.IsNullOrEmpty(objadr.Handy) Then
                Return objadr.Handy
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Both toggle handlers set the two buttons so exactly one is checked, reload, then store the
    ''' choice for the next LoadFormular.
    ''' </summary>
    Private Sub btnMeineBugs_Click(sender As Object, e As EventArgs) Handles btnMeineBugs.Click
        btnMeineBugs.Checked = True
        btnAlleBugs.Checked = False
        ShowData()
        RegistryBool.SaveSetting(RegistrySection.Options, "AlleBugsAnzeigen", IIf(btnAlleBugs.Checked = True, True, False))
    End Sub

    Private Sub btnAlleBugs_Click(sender As Object, e As EventArgs) Handles btnAlleBugs.Click
        btnMeineBugs.Checked = False
        btnAlleBugs.Checked = True
        ShowData()
        RegistryBool.SaveSetting(RegistrySection.Options, "AlleBugsAnzeigen", IIf(btnAlleBugs.Checked = True, True, False))
    End Sub
    ''' <summary>
    ''' AddNew creates a row carrying the column defaults, and Datum is stamped again with the
    ''' current time. The row is saved at once and the list reloaded.
    ''' </summary>
    Private Sub btnAnlegen_Click(sender As Object, e As EventArgs) Handles btnAnlegen.Click

        Dim drv As System.Data.DataRowView = bsBugs.AddNew
        If drv IsNot Nothing Then
            drv.Row("Datum") = Date.Now
        End If
        Save()
        ShowData()
    End Sub
    ''' <summary>
    ''' Writes pending edits before the window closes.
    ''' </summary>
    Private Sub AdrBugListe_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Save()
    End Sub

    Private Sub grdBugs_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdBugs.CellContentClick

        Dim grid As DataGridView = DirectCast(sender, DataGridView)
        ' Überprüfen, ob die Schaltfläche angeklickt wurde.
        If TypeOf grid.Columns(e.ColumnIndex) Is DataGridViewButtonColumn _
                AndAlso e.RowIndex >= 0 Then
            If grid.Columns(e.ColumnIndex).Name = "btnNotizenAufrufen" Then
                ' -1 is the fallback when a value cannot be converted, so an empty KundenNr or ID
                ' does nothing.
                Dim KdNr As Integer = UtilInt.Convert(grdBugs.Rows(e.RowIndex).Cells("KundenNr").Value, -1)
                Dim ID As Integer = UtilInt.Convert(grdBugs.Rows(e.RowIndex).Cells("ID").Value, -1)
                If KdNr > -1 AndAlso ID > -1 Then
                    ' Opening the notes also marks the entry done. Because the query selects only
                    ' Erledigt = 0, the row disappears after the reload.
                    AdrConnect.ShowAdresseDetail(New Adresse(KdNr, AdrGruppe.Kunde), AdrBaum.AdressDetail.Notizen, Nothing)
                    grdBugs.Rows(e.RowIndex).Cells("Erledigt").Value = 1
                    Save()
                    ShowData()
                End If
            Else

                ' When the search returns Nothing, the row stays unchanged. Otherwise number, name
                ' and phone are copied and saved at once.
                Dim objAdr As Adresse = Adresse.Suchen(AdrGruppe.Kunde)

                If objAdr IsNot Nothing Then
                    objAdr.Nachlesen()
                    grid.Rows(e.RowIndex).Cells("KundenNr").Value = objAdr.Nummer
                    grid.Rows(e.RowIndex).Cells("Kunde").Value = objAdr.Name1
                    grid.Rows(e.RowIndex).Cells("Telefon").Value = getTelNr(objAdr)
                    Save()
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Every finished cell edit is written to the database immediately.
    ''' </summary>
    Private Sub grdBugs_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdBugs.CellEndEdit

        Save()
    End Sub
    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click

        Dim Answer As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Aktuellen Datensatz wirklich löschen?", EvrovanMsgBoxStyle.PictureInformation Or EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "AdrBugliste", "Löschen", "Frage")

        If Answer = EvrovanMsgBoxResult.EvrovanYes Then
            ' The Count check guards against an empty list.
            If bsBugs.Count > 0 Then

                bsBugs.RemoveCurrent()
                Save()
                ShowData()
            End If
        End If
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Save()
        Me.ShowData()
    End Sub

    ''' <summary>
    ''' Marks the current entry done. The reload then drops it from the list.
    ''' </summary>
    Private Sub btnErledigt_Click(sender As Object, e As EventArgs) Handles btnErledigt.Click
        Dim drv As System.Data.DataRowView = bsBugs.Current
        If drv IsNot Nothing Then
            drv("Erledigt") = 1
            Save()
            Me.ShowData()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the grid's notes button, this opens the notes without marking the entry done.
    ''' </summary>
    Private Sub btnNotizAnzeigen_Click(sender As Object, e As EventArgs) Handles btnNotizAnzeigen.Click
        Dim drv As System.Data.DataRowView = bsBugs.Current
        If drv IsNot Nothing Then
            Dim KdNr As Integer = UtilInt.Convert(drv("KundenNr"), -1)
            If KdNr > -1 Then
                AdrConnect.ShowAdresseDetail(New Adresse(KdNr, AdrGruppe.Kunde), AdrBaum.AdressDetail.Notizen, Nothing)
            End If
        End If
    End Sub
    ''' <summary>
    ''' For both icon columns the default cell is painted first, then the icon is scaled to fit,
    ''' never enlarged, and centred. Example: a 40x20 cell and a 32x32 icon give scale min(1.25,
    ''' 0.625) = 0.625, so a 20x20 image is drawn at Left+10, Top+0. Handled stops the grid from
    ''' painting over it.
    ''' </summary>
    Private Sub grdBugs_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdBugs.CellPainting

        If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then

            If grdBugs.Columns(e.ColumnIndex).Name = "btnNotizenAufrufen" Then

                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                Dim scale As Double = Math.Min(CDbl(e.CellBounds.Width) / My.Resources.Logeintrag32.Width, CDbl(e.CellBounds.Height) / My.Resources.Logeintrag32.Height)
                If scale > 1 Then
                    scale = 1
                End If

                Dim scaleW As Double = My.Resources.Logeintrag32.Width * scale
                Dim scaleH As Double = My.Resources.Logeintrag32.Height * scale

                Dim cellX As Double = e.CellBounds.Left + (e.CellBounds.Width - scaleW) / 2
                Dim cellY As Double = e.CellBounds.Top + (e.CellBounds.Height - scaleH) / 2

                e.Graphics.DrawImage(My.Resources.Logeintrag32, New Rectangle(CInt(cellX), CInt(cellY), CInt(scaleW), CInt(scaleH)))
                e.Handled = True

            ElseIf grdBugs.Columns(e.ColumnIndex).Name = "btnKdNrSuchen" Then

                e.Paint(e.CellBounds, DataGridViewPaintParts.All)
                Dim scale As Double = Math.Min(CDbl(e.CellBounds.Width) / My.Resources.SuchenBtn.Width, CDbl(e.CellBounds.Height) / My.Resources.SuchenBtn.Height)
                If scale > 1 Then
                    scale = 1
                End If

                Dim scaleW As Double = My.Resources.SuchenBtn.Width * scale
                Dim scaleH As Double = My.Resources.SuchenBtn.Height * scale

                Dim cellX As Double = e.CellBounds.Left + (e.CellBounds.Width - scaleW) / 2
                Dim cellY As Double = e.CellBounds.Top + (e.CellBounds.Height - scaleH) / 2

                e.Graphics.DrawImage(My.Resources.SuchenBtn, New Rectangle(CInt(cellX), CInt(cellY), CInt(scaleW), CInt(scaleH)))
                e.Handled = True

            End If
        End If
    End Sub
    Private Sub AdrBugListe_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' After this, IsCreated returns False and Create builds a fresh form.
        m_FormBugListe = Nothing
    End Sub

    Private Sub grdBugs_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles grdBugs.CellValidating

        ' Non-numeric input cancels the edit, which restores the old value. A numeric value looks
        ' up that customer and fills name, number and phone in the same row.
        If grdBugs.Columns(e.ColumnIndex).Name = "KundenNr" Then
            If Not IsNumeric(e.FormattedValue) Then

                grdBugs.CancelEdit()
                Exit Sub
            End If

            Dim objAdr As New Adresse(CInt(e.FormattedValue), AdrGruppe.Kunde)

            If objAdr IsNot Nothing Then
                objAdr.Nachlesen()
                grdBugs.Rows(e.RowIndex).Cells("Kunde").Value = objAdr.Name1
                grdBugs.Rows(e.RowIndex).Cells("KundenNr").Value = objAdr.Nummer
                grdBugs.Rows(e.RowIndex).Cells("Telefon").Value = getTelNr(objAdr)

            End If
        End If
    End Sub

    Private Sub AdrBugListe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reapplies the saved grid layout once the form is loaded.
        Me.grdBugs.LoadOptions()
    End Sub

    Private Sub AdrBugListe_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Commits any open cell edit when the window loses focus.
        If grdBugs.CurrentRow IsNot Nothing Then
            EndEditAndSetFirstCell(grdBugs.CurrentRow.Index)
        End If
    End Sub

    Private Sub grdBugs_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdBugs.RowHeaderMouseClick

        EndEditAndSetFirstCell(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Commits the edit, then selects in the given row the first visible cell that is a button
    ''' column or read-only. This keeps the selection on a cell that cannot be typed into. If no
    ''' column qualifies, nothing is selected.
    ''' </summary>
    Private Sub EndEditAndSetFirstCell(ByVal _RowIndex As Integer)

        grdBugs.EndEdit()
        For i As Integer = 0 To grdBugs.Columns.Count - 1
            If grdBugs.Columns(i).Visible = True AndAlso (grdBugs.Columns(i).GetType() Is GetType(DataGridViewButtonColumn) Or grdBugs.Columns(i).ReadOnly = True) Then
                grdBugs.Rows(_RowIndex).Cells(i).Selected = True
                Exit For
            End If
        Next
    End Sub
End Class
