' Lets the user assign calendars to the active resources in pm_Objekte, and shows the calendar
' list and the licensed calendar count. On load, the combo column, the calendar grid, the resource
' grid and the licence count are filled in that order. Assignment edits stay in the editable SQL
' result behind grdObjekte until ObjekteSpeichern writes them back, which happens on closing and
' before the calendar list is reloaded. Grid events draw a remove button only where a calendar is
' assigned, and block changes to rows that already have linked appointments. They also reject
' duplicate assignments and assignments beyond the licensed count.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Vorgaben

Public Class tpGKalenderMonteureKal
    Inherits Quatero.Basis.Forms.EvrovanForm

    ' Class Member
    Private _KalProvider As tpGKalenderServiceProvider
    ''' <summary>
    ''' Editable result behind grdObjekte, replaced each time ShowObjekte runs; it is Nothing until
    ''' the first load, which ObjekteSpeichern checks for.
    ''' </summary>
    Private _SqlReObjekte As SqlConnectResult
    ''' <summary>
    ''' Licensed calendar count that CellValidated compares against; it stays 0 until
    ''' LoadRegistrierungAnzahl has run.
    ''' </summary>
    Private _RegistrierungAnzahlKalender As Integer
    ''' <summary>
    ''' Drawn in the remove column by CellPainting, and its width is used to centre it horizontally.
    ''' </summary>
    Private _KalenderEntfernenImage As Image

#Region "Neu - Bearb - Sync - Del Datensätze Funktions Buttons ..."

    ' Class Construktor
    Public Sub New()
        InitializeComponent()

        _KalenderEntfernenImage = Basis.App.Bilder.GetMenueImage("AuswahlLoeschen")

        _KalProvider = New tpGKalenderServiceProvider

    End Sub

#End Region

    ' On Load 
    Private Sub tpGKalenderMonteureKal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The combo column gets its item list before ShowObjekte binds the grid, so the stored
        ' GKalenderID values can find a matching item when the rows are displayed.
        LoadKalenderCombo()

        ShowKalender()
        ShowObjekte()
        LoadRegistrierungAnzahl()
    End Sub

    ' On Schließen
    Private Sub tpGKalenderMonteureKal_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Pending assignment edits are written back on every close, and closing offers no way to
        ' discard them.
        ObjekteSpeichern()

    End Sub

#Region "Nutzer Aktionen:  Kalender, Ressourcen, Parameter, speichern, usw ..."

    ''' <summary>
    ''' Saves, fetches the calendar list through the provider, then refreshes the calendar grid, the
    ''' combo items and the licence count, because each of these depends on the fetched list.
    ''' </summary>
    Private Sub btnKalenderAbrufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKalenderAbrufen.Click
        Cursor = Cursors.WaitCursor
        ' vor Kalender Abgleich speichern
        ObjekteSpeichern()

        ' This runs after ObjekteSpeichern, so grid edits are already written back when the list
        ' is refreshed.
        _KalProvider.GKal_LoadKalenderListe()
        ' Anzeige
        ShowKalender()
        LoadKalenderCombo()
        LoadRegistrierungAnzahl()
        Cursor = Cursors.Default

    End Sub

#End Region

#Region "Tabellen Namen: pm_GKalender - im Teminplaner Weak-Reverense ??"
    ' Achtung; Tabellen Namen: pm_GKalender


    Private Sub LoadKalenderCombo()
        Dim cboGKalender As DataGridViewComboBoxColumn = DirectCast(grdObjekte.Columns("GKalender"), DataGridViewComboBoxColumn)

        ' The UNION ALL adds every GKalenderID used in pm_Objekte that has no row in pm_GKalender,
        ' labelled 'undefiniert'; DISTINCT keeps one entry per such ID. For example, a resource
        ' pointing to a calendar no longer in pm_GKalender still finds a combo item and shows
        ' 'undefiniert'.
        cboGKalender.DataSource = tpConnect.SqlConnector.GetData("SELECT KalenderID, Name FROM pm_GKalender " & _
                                                                  "UNION ALL  " & _
                                                                  " SELECT DISTINCT GKalenderID As KalenderID, 'undefiniert' As Name FROM [pm_Objekte]  " & _
                                                                  "WHERE NOT EXISTS(SELECT * FROM pm_GKalender WHERE KalenderID=[pm_Objekte].GKalenderID) " & _
                                                                 " ")

        cboGKalender.ValueMember = "KalenderID"
        cboGKalender.DisplayMember = "Name"
    End Sub

    Private Sub ShowKalender()
        Dim dt As DataTable = GKalenderProvider.GetKalender()

        ' Binding Source
        Me.bsKalender.DataSource = dt

        'Neue Bindingsource dem Formular zuweisen
        bNavKalender.BindingSource = bsKalender
        'Die Bindunsource des BindingNavigators in das DGV zuweisen
        grdKalender.DataSource = bsKalender
    End Sub


    Private Sub LoadRegistrierungAnzahl()
        ' Reads the licensed number of calendars, which later caps how many rows may have a
        ' calendar assigned.
        _RegistrierungAnzahlKalender = tpGKalenderAbgleichProvider.Abgleich_RegistrierungAnzahlKalender

        ' The doubled ampersand shows a literal '&' in the group caption, because a single one
        ' would mark a mnemonic.
        grpMonteureArbmittelZuord.Text = "Monteure && Arbeitsmittel Zuordnung  -  Lizenz für " & _RegistrierungAnzahlKalender & " Kalender"

    End Sub

    Private Sub ShowObjekte()

        ' Only activated resources are loaded, ordered by SortID. Typ is looked up by subquery,
        ' and AnzahlGoogleTermine counts the occupancy rows of the resource whose EventID is
        ' non-empty. Both are computed values, which is why they are made read-only below.
        _SqlReObjekte = tpConnect.SqlConnector.GetDataEdit(" SELECT o.[RessourceID], o.[Bezeichnung],   " & _
                                                           "	(SELECT ot.Bezeichnung FROM pm_Objekttypen As ot  " & _
                                                           "	 WHERE ot.TypID=o.TypID) As Typ,   o.[TypID], GKalenderID, [SortID],  " & _
                                                           "(SELECT COUNT(*) FROM pm_RessourcenBelegung WHERE LEN(isnull(EventID, '')) > 0 AND RessourceID=o.[RessourceID]) As AnzahlGoogleTermine" & _
                                                           " FROM [pm_Objekte] As o" & _
                                                           " WHERE o.[Aktiviert]=1  " & _
                                                           "ORDER BY [SortID] " & _
                                                           "")

        ' Binding Source
        Me.bsObjekte.DataSource = _SqlReObjekte.DataTable

        'Neue Bindingsource dem Formular zuweisen
        Me.bNavObjekte.BindingSource = bsObjekte
        'Die Bindunsource des BindingNavigators in das DGV zuweisen
        grdObjekte.AutoGenerateColumns = False
        ' Clearing the data source first makes the grid rebind completely when ShowObjekte runs
        ' again after a removal.
        grdObjekte.DataSource = Nothing

        grdObjekte.DataSource = bsObjekte

        grdObjekte.EvrovanDGVColsNotInvisible = New String() {"RessourceID", "SortID"}

        grdObjekte.Columns.Item("RessourceID").Visible = False
        grdObjekte.Columns.Item("SortID").Visible = False

        ' Bezeichnung, Typ and the appointment count are shown grey and read-only, so GKalender is
        ' the only column of the query that users edit.
        grdObjekte.Columns.Item("Bezeichnung").DefaultCellStyle.BackColor = Color.LightGray
        grdObjekte.Columns.Item("Bezeichnung").ReadOnly = True

        grdObjekte.Columns.Item("Typ").DefaultCellStyle.BackColor = Color.LightGray
        grdObjekte.Columns.Item("Typ").ReadOnly = True

        grdObjekte.Columns.Item("GKalender").ReadOnly = False

        ' Style AnzahlGoogleTermine
        grdObjekte.Columns.Item("AnzahlGoogleTermine").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdObjekte.Columns.Item("AnzahlGoogleTermine").DefaultCellStyle.BackColor = Color.LightGray
        grdObjekte.Columns.Item("AnzahlGoogleTermine").ReadOnly = True


        ' Sortierfolge setzen
        grdObjekte.Sort(grdObjekte.Columns.Item("SortID"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub ObjekteSpeichern()
        ' Guards against a close before ShowObjekte has produced a result.
        If _SqlReObjekte IsNot Nothing Then
            ' The grid is ended first, then the binding source, so the current cell value reaches
            ' the row and the row reaches the DataTable before SaveChanges reads its changes.
            grdObjekte.EndEdit()
            bsObjekte.EndEdit()

            _SqlReObjekte.SaveChanges()
        End If
    End Sub

#End Region


#Region "Spezielle Spalten  >>  grdObjekte"

    ''' <summary>
    ''' Draws the remove image only in rows with a calendar; rows without one keep the default
    ''' painting of the column.
    ''' </summary>
    Private Sub grdObjekte_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdObjekte.CellPainting


        ' Row index -1 is the header, and the new row has no data, so both are left to default
        ' painting.
        If e.RowIndex >= 0 AndAlso Not grdObjekte.Rows(e.RowIndex).IsNewRow Then
            Dim sGKalID As String = UtilString.NZ(grdObjekte("GKalender", e.RowIndex).Value)

            ' Google Entfernen Spalte
            If e.ColumnIndex = grdObjekte.Columns.Item("GoogleEntfernen").Index Then
                ' Nur bei GKalendern die DataGridView Zelle die Aktivierung der Button Spalte ermöglichen,
                '  Bei der anderen GKalender Leer Combobox (nicht festgelegt) wird nichts angezeigt!

                If Not UtilString.IsStringLeer(sGKalID) Then
                    ' The cell is painted normally first and the image drawn on top; setting
                    ' Handled stops the default painting from drawing over it.
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)

                    ' Image Position bestimmen
                    Dim iImagePosX As Integer = e.CellBounds.Left + (e.CellBounds.Width / 2 - (_KalenderEntfernenImage.Width / 2))

                    ' Centring example: Left 100, Width 81 and image width 16 give 100 + 40.5 - 8
                    ' = 132.5, which rounds to 132 (to even) on assignment to Integer; the image
                    ' sits 3 pixels below the cell top.
                    e.Graphics.DrawImage(_KalenderEntfernenImage, iImagePosX, e.CellBounds.Top + 3)

                    e.Handled = True
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' A click in the remove column of a row with a calendar asks for confirmation and shows how
    ''' many linked appointments are lost. It writes a critical log entry before calling the
    ''' removal, and reloads the grid only when the removal reports success.
    ''' </summary>
    Private Sub grdObjekte_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdObjekte.CellContentClick

        If e.RowIndex >= 0 AndAlso Not grdObjekte.Rows(e.RowIndex).IsNewRow Then

            If e.ColumnIndex = grdObjekte.Columns.Item("GoogleEntfernen").Index Then

                Dim iRessID As Integer = UtilInt.NZ(grdObjekte("RessourceID", e.RowIndex).Value)
                Dim iAnzahlGTermine As Integer = UtilInt.NZ(grdObjekte("AnzahlGoogleTermine", e.RowIndex).Value)
                Dim sGKalID As String = UtilString.NZ(grdObjekte("GKalender", e.RowIndex).Value)


                If Not UtilString.IsStringLeer(sGKalID) Then
                    If EvrovanMsgBox.Show("Wollen Sie wirklich die Google Kalender Zuordnung entfernen?" & vbCrLf & String.Format("Alle  {0}  Terminverbindungen gehen dann verloren!", iAnzahlGTermine), EvrovanMsgBoxStyle.ButtonYesNoCustum, "Zuordnung entfernen", "Abbrechen", "Achtung!") = EvrovanMsgBoxResult.EvrovanYes Then
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Terminplaner, String.Format("Google Kalender Zuordnung zu RessID {0} wurde gelöscht.", iRessID), ProgLog.Wichtigkeit.Kritisch)
                        If tpObjekt.GKalenderZuordnungEntfernen(iRessID) Then
                            ' Reloading refreshes the calendar column and the appointment count of
                            ' the changed row.
                            ShowObjekte()

                            MsgBox("Google Kalender Zuordung wurde erfolgreich entfernt.", MsgBoxStyle.Information, "Google Kalender - Information")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs before a GKalender edit is committed. If the row already has linked appointments (for
    ''' example 3), a message is shown and CancelEdit restores the old value; with 0 the change goes
    ''' through.
    ''' </summary>
    Private Sub grdObjekte_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdObjekte.CellValidating

        ' Header cells (index -1) and an empty column set are ignored, since the column lookups
        ' below would fail on them.
        If Not (e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0) Then Exit Sub
        If Not grdObjekte.Columns.Count > 0 Then Exit Sub

        If e.ColumnIndex = grdObjekte.Columns("GKalender").Index Then
            ' Wechsel des Kalenders

            Dim iAnzahlGTermine As Integer = UtilInt.NZ(grdObjekte("AnzahlGoogleTermine", e.RowIndex).Value)

            If iAnzahlGTermine > 0 Then
                ' Bereits Termine vorhanden
                MsgBox("Der Kalender kann nicht mehr geändert werden. Es sind bereits " & iAnzahlGTermine & " Termine mit Google Verknüpft. " & vbCrLf & "Möchten Sie dennoch den Kalender neu zuweisen, müssen Sie über Stapellöschen alle GoogleTermine löschen oder klicken Sie auf die Entfernen-Schaltfläche Rechts.", MsgBoxStyle.Exclamation, "Hinweis Kalender Zuweisung")
                grdObjekte.CancelEdit()


            Else
                ' Keine Termine vorhanden

            End If

        End If

    End Sub

    ''' <summary>
    ''' Runs after a non-empty calendar value has been committed. It rejects the value when another
    ''' row already holds the same calendar, or when the number of assigned rows now exceeds the
    ''' licence. For example, with a licence of 5 the sixth assignment makes the count 6, which is
    ''' greater than 5, so it is cancelled.
    ''' </summary>
    Private Sub grdObjekte_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdObjekte.CellValidated
        If Not (e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0) Then Exit Sub
        If Not grdObjekte.Columns.Count > 0 Then Exit Sub

        If e.ColumnIndex = grdObjekte.Columns("GKalender").Index Then
            If Not UtilString.IsStringLeer(grdObjekte(e.ColumnIndex, e.RowIndex).Value) Then

                Dim bDoppel As Boolean = CheckZeilenValueExists(grdObjekte, "GKalender", UtilString.NZ(grdObjekte(e.ColumnIndex, e.RowIndex).Value), e.RowIndex)
                If bDoppel Then
                    MsgBox("Jeder Kalender kann nur einmal zugewiesen werden!", MsgBoxStyle.Exclamation, "Kalender zuweisen")
                    grdObjekte.CancelEdit()
                    Exit Sub
                End If

                ' The count includes the row just edited, so the limit is checked with the new
                ' value in place.
                Dim iAnzahlGoogleKal As Integer = GetAnzahlZuogeordneteKalender()

                If iAnzahlGoogleKal > _RegistrierungAnzahlKalender Then
                    MsgBox("Sie haben " & iAnzahlGoogleKal & " Google Kalender zugeordnet, besitzen allerdings nur eine " & _RegistrierungAnzahlKalender & " Kalender Lizenz. " & vbCrLf & "Bitte mit Quatero GmbH & Co KG Kontakt aufnehmen. Telefon +49 000 0000000." & vbCrLf & "Kalender wurde nicht zugeordnet!", MsgBoxStyle.Exclamation, "Kalender zuweisen")
                    grdObjekte.CancelEdit()

                Else

                End If
            End If
        End If
    End Sub

#End Region


#Region "Hilfs Funktionen für: grdObjekte "

    ''' <summary>
    ''' Compares the string form of the named column in every row except RowIndex, and returns True
    ''' at the first match, so the check stops early once a duplicate is found.
    ''' </summary>
    Private Shared Function CheckZeilenValueExists(ByVal DataGrid As DataGridView, ByVal ColumnName As String, ByVal nValue As String, ByVal RowIndex As Integer) As Boolean

        Dim Row As DataGridViewRow

        For Each Row In DataGrid.Rows
            If Not Row Is Nothing Then
                If Not Row.Index = RowIndex Then
                    If UtilString.NZ(Row.Cells(ColumnName).Value) = nValue Then
                        Return True
                    End If
                End If
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Counts the rows whose GKalender cell is not empty. Rows without a calendar do not count
    ''' towards the licence.
    ''' </summary>
    Private Function GetAnzahlZuogeordneteKalender() As Integer
        Dim AnzahlKalender As Integer
        Dim iColIndex As Integer = grdObjekte.Columns("GKalender").Index
        For Each Row As DataGridViewRow In grdObjekte.Rows
            If Not Row Is Nothing Then
                If Not UtilString.IsStringLeer(Row.Cells(iColIndex).Value) Then
                    AnzahlKalender += 1
                End If
            End If
        Next

        Return AnzahlKalender
    End Function
#End Region


End Class
