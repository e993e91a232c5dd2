' Shows the documents of one program area in a grid, filtered by the search and filter controls of
' the main form passed to the constructor. grdSetzen calls GetSqlDT, which resets a Datenabfragen
' object through FilterInit, copies the main form's filled-in inputs into it and returns the
' document table. That table is bound to the grid, and a BindingSource drives the navigator. Grid
' mouse handlers show a right-click popup whose actions call back into the main form, start a drag
' of the selected row's ID when AllowDragDrop is set, and send double-clicks to the main form's
' add/edit action.
Imports Quatero.Basis.Datentypen
Imports Quatero.Dokumente.Daten.Sätze.Dokumente

Public Class AnzeigeElemente
    Inherits Quatero.Basis.Forms.EvrovanForm


    ''' <summary>
    ''' Copied into the query's Programmteil on every GetSqlDT call. It stays -1 until a caller sets
    ''' it.
    ''' </summary>
    Public Property ArtAnzeigen As Programmteile = -1
    ''' <summary>
    ''' When true, a left mouse-down or single click on a row starts a copy drag carrying the
    ''' selected row's ID as a string.
    ''' </summary>
    Public Property AllowDragDrop As Boolean = False

    ''' <summary>
    ''' Supplies the filter controls, the tab state and the document actions that every handler here
    ''' relies on.
    ''' </summary>
    Dim m_frmMain As MainForm     ' von diesem Formular  tadelbereich wird gestartet
    Dim bsDokumente As New BindingSource

    ''' <summary>
    ''' Sets neutral values: customer number -1, empty text filters, rating 0 and fuzzy search on.
    ''' Filters that GetSqlDT does not overwrite keep these values.
    ''' </summary>
    Private Sub FilterInit(ByRef clsDaten As Datenabfragen)
        clsDaten.Filter_AdresseNr = -1
        clsDaten.Filter_Beschreibung = ""
        clsDaten.Filter_ProjektNummer = ""
        clsDaten.Filter_RegieNummer = ""
        clsDaten.Filter_Vorgangsnummer = ""
        clsDaten.Filter_Bewertung = 0
        clsDaten.Suchbegriff = ""
        clsDaten.UnscharfeSuche = True
    End Sub

    ''' <summary>
    ''' fragt die Sätze ab, die angezeigt werden sollen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSqlDT() As DataTable
        Dim clsDaten As New Datenabfragen
        Dim strSuchbegriff As String

        Try
            clsDaten.Programmteil = ArtAnzeigen
            strSuchbegriff = UtilString.NZ(m_frmMain.tbxSuchbegriff.Text)

            ' A term enclosed in double angle brackets, e.g. "<<abc>>", is discarded, so the query
            ' runs with no search term.
            If UtilString.Left(strSuchbegriff, 2) = "<<" AndAlso UtilString.Right(strSuchbegriff, 2) = ">>" Then
                strSuchbegriff = ""
            End If

            ' Runs before the inputs are copied in, so each empty field below leaves its filter
            ' neutral. Its Suchbegriff and UnscharfeSuche values are overwritten right after.
            FilterInit(clsDaten)

            clsDaten.Suchbegriff = UtilString.NZ(strSuchbegriff)
            clsDaten.UnscharfeSuche = UtilBool.NZ(m_frmMain.chkUnscharfeSuche.Checked, False)
            ' The customer filter is set only when the field is not numerically empty. Text that
            ' cannot be converted falls back to -1, the same value as no filter.
            If Not UtilInt.NumLeer(m_frmMain.tbxFilter_Kunde.Text) Then
                clsDaten.Filter_AdresseNr = UtilInt.NZ(m_frmMain.tbxFilter_Kunde.Text, -1)
            End If

            If Not UtilString.IsStringLeer(m_frmMain.tbxFilter_Bezeichnung.Text) Then
                clsDaten.Filter_Beschreibung = UtilString.NZ(m_frmMain.tbxFilter_Bezeichnung.Text)
            End If
            If Not UtilString.IsStringLeer(m_frmMain.tbxFilter_Projektnummer.Text) Then
                clsDaten.Filter_ProjektNummer = UtilString.NZ(m_frmMain.tbxFilter_Projektnummer.Text)
            End If
            If Not UtilString.IsStringLeer(m_frmMain.tbxFilter_RegieNummer.Text) Then
                clsDaten.Filter_RegieNummer = UtilString.NZ(m_frmMain.tbxFilter_RegieNummer.Text)
            End If
            If Not UtilString.IsStringLeer(m_frmMain.tbxFilter_VorgangsNummer.Text) Then
                clsDaten.Filter_Vorgangsnummer = UtilString.NZ(m_frmMain.tbxFilter_VorgangsNummer.Text)
            End If
            If Not UtilString.IsStringLeer(m_frmMain.cbxFilter_Schlagwort.Text) Then
                clsDaten.Filter_Schlagwort = UtilString.NZ(m_frmMain.cbxFilter_Schlagwort.Text)
            End If
            ' The rating is always taken from the track bar, so with the bar at 0 it matches
            ' FilterInit's neutral value.
            clsDaten.Filter_Bewertung = CInt(UtilString.NZ(m_frmMain.trkFilter_Bewertung.Value))

            clsDaten.StandardDokumenteJoin = False
            Return clsDaten.GetDokumente()
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Die Liste setzen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub grdSetzen()
        Dim dt As DataTable
        Try
            dt = GetSqlDT()
            ' The grid is unbound first, so an empty or failed query leaves it blank instead of
            ' showing the previous result.
            gridDokumente.DataSource = Nothing
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                Me.bsDokumente.DataSource = dt
                ' Only the columns defined on the grid are shown. The drag code reads the column
                ' named "colID".
                gridDokumente.AutoGenerateColumns = False
                gridDokumente.DataSource = bsDokumente.DataSource
                bNavDokumente.BindingSource = bsDokumente
            Else
                gridDokumente.DataSource = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return
        End Try
    End Sub

    Public Sub New(ByVal mainfrm As MainForm)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_frmMain = mainfrm
        ' The layout key includes the selected tab's name, so each tab keeps its own grid layout.
        ' A tab must be selected when the form is created.
        Me.gridDokumente.EvrovanDGVRegistryKey = "Dokumente_AnzeigeGrid_" & UtilString.NZ(m_frmMain.tabAuswahl.SelectedTab.Name)
    End Sub


    Private Sub popUp_DokAnzeigen()
        m_frmMain.DokumentAnzeigen()
    End Sub

    Private Sub ppopUp_OrdnerÖffnen()
        m_frmMain.DokumentOrdnerAnzeigen()
    End Sub

    Private Sub popUp_DokAnlegen()
        m_frmMain.DokumentHinzu()
    End Sub

    Private Sub popUp_DokLöschen()
        m_frmMain.DokumentLöschen()
    End Sub

    Private Sub gridDokumente_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridDokumente.MouseClick
        Dim iColumnIndex As Integer
        Dim iRowIndex As Integer
        iColumnIndex = gridDokumente.HitTest(e.X, e.Y).ColumnIndex
        iRowIndex = gridDokumente.HitTest(e.X, e.Y).RowIndex
        ' Clicks on headers or empty space give a negative row index and are ignored.
        If iRowIndex >= 0 Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then

                gridDokumente.Rows(iRowIndex).Selected = True


                Dim pu As New Quatero.Basis.Forms.PopUp(Me)
                pu.AddItem("Dokument anzeigen", "suchen", AddressOf Me.popUp_DokAnzeigen)
                pu.AddItem("Ordner anzeigen", "", AddressOf Me.ppopUp_OrdnerÖffnen)
                pu.AddItem("Eintrag löschen", "löschen", AddressOf Me.popUp_DokLöschen)

                ' The add/change item is left out on the "all" tab, the same restriction the
                ' DoubleClick handler enforces.
                If m_frmMain.tabAuswahl.SelectedTab.Name = m_frmMain.tabAlle.Name Then
                Else
                    pu.AddItem("Dokumente hinzufügen / ändern", "", AddressOf Me.popUp_DokAnlegen)

                End If

                pu.AddItemSeperator()
                pu.Show()
            ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then

                ' The second click of a double-click does nothing here, so DoubleClick handles it
                ' without starting a drag.
                If e.Clicks = 2 Then
                    ' doppelklick macht allerdings ein verrutschen
                    Exit Sub
                End If

                Dim hti As DataGridView.HitTestInfo = gridDokumente.HitTest(e.X, e.Y)
                ' The payload is taken from the first selected row, not necessarily the row under
                ' the cursor. A null ID is converted by UtilInt.NZ before the string conversion.
                If hti.RowIndex >= 0 AndAlso gridDokumente.SelectedRows.Count > 0 Then
                    If AllowDragDrop Then
                        Dim stID As String = CStr(UtilInt.NZ(gridDokumente.SelectedRows(0).Cells.Item("colID").Value))
                        gridDokumente.DoDragDrop(stID, DragDropEffects.Copy)
                    End If
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' The drag starts already on button press, with the same checks and payload as the left-click
    ''' path in MouseClick.
    ''' </summary>
    Private Sub gridDokumente_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gridDokumente.MouseDown
        ' Der ClickEvent wird bei Maus nach unten gedrückt und wieder losgelassen ausgelöst
        ' Dieses Event wird bereits bei Maustaste nach unten verwendet

        'Die Mausposition, für die die Bewegung gestartet wird muss auf dem Control
        'liegen, in dessen Event das Drag-Ereignis gestartet wird.
        Dim hti As DataGridView.HitTestInfo = gridDokumente.HitTest(e.X, e.Y)
        If hti.RowIndex >= 0 AndAlso gridDokumente.SelectedRows.Count > 0 Then
            If AllowDragDrop Then
                Dim stID As String = CStr(UtilInt.NZ(gridDokumente.SelectedRows(0).Cells.Item("colID").Value))
                gridDokumente.DoDragDrop(stID, DragDropEffects.Copy)
            End If
        End If
    End Sub

    ''' <summary>
    ''' On the "all" tab, editing is refused with a message. Elsewhere, a selected row is required
    ''' before the main form's add/edit routine runs.
    ''' </summary>
    Private Sub gridDokumente_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDokumente.DoubleClick
        If m_frmMain.tabAuswahl.SelectedTab.Name = m_frmMain.tabAlle.Name Then
            Quatero.Basis.Forms.EvrovanMsgBox.Show("Die Eigenschaften eines Dokuments können nur in der jeweiligen Rubrik (z.B. Adressen) geändert werden")
            Exit Sub
        End If
        If gridDokumente.SelectedRows.Count > 0 Then
            m_frmMain.DokumentHinzu()
        End If
    End Sub
End Class
