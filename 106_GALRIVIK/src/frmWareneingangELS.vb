''' <summary>
''' Form for electronic delivery notes (ELS): it lists the notes found in a chosen folder in one
''' grid, shows the positions of the selected note in a second grid, and processes notes. Every
''' action builds a fresh clsWareneingang from the selected filter, the order settings and the
''' database handle. initAndShowELS then reloads the list from the path text box and refills the
''' grid. Rows are tied to their note only by the number in the first cell. getELSVIANummer resolves
''' that number against ListELS, so the list and the grid must come from the same load.
''' </summary>
Public Class frmWareneingangELS
    Private objGrunddaten As clsGrunddaten
    Private ListELS As List(Of clsBaseELS)
    Private objWareneingang As clsWareneingang
    Private ListOrders As List(Of clsBaseOrder)
    Private objutil As clsUtils
    Private objdb As clsBaseDB


    ''' <summary>
    ''' Orders is kept by reference and later handed to ELSVerarbeiten, so processing works on the
    ''' caller's own order list.
    ''' </summary>
    Sub New(ByVal objGrunddaten As clsGrunddaten, ByRef Orders As List(Of clsBaseOrder), _
            ByVal objutil As clsUtils, ByRef SQLDB As clsBaseDB)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.objGrunddaten = objGrunddaten
        Me.ListOrders = Orders
        Me.objdb = SQLDB
        Me.objutil = objutil
    End Sub

    Private Sub cmd_BrowsePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_BrowsePath.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Appending "\" before GetDirectoryName makes it return the chosen folder itself, then
            ' a separator is added back. For example, C:\ELS becomes C:\ELS\.
            txt_ELSPath.Text = System.IO.Path.GetDirectoryName(FolderBrowserDialog1.SelectedPath + "\") + "\"
        End If
    End Sub

    Private Sub frmWareneingangELS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting these indexes raises the shared change handler, which builds its own
        ' clsWareneingang and loads the list inside a Try before objWareneingang below exists.
        cmb_Barsortiment.SelectedIndex = 0
        cmb_ELSFilter.SelectedIndex = 0

        '05.02.2009
        'Neue Klasse clsWareneingang eingeführt, darin alle Funktionen gesammelt
        objWareneingang = New clsWareneingang(cmb_ELSFilter.SelectedItem, objGrunddaten.SettingsOrder, objdb)
        initAndShowELS()
    End Sub

    Private Sub cmd_ELSAbholen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ELSAbholen.Click
        ' A new instance picks up the filter selected now.
        objWareneingang = New clsWareneingang(cmb_ELSFilter.SelectedItem, objGrunddaten.SettingsOrder, objdb)

        ' If the folder does not exist, nothing happens and no message is shown.
        If System.IO.Directory.Exists(txt_ELSPath.Text) = True Then

            ObjectHandler.WaitHandler.show(Me)

            ' An unknown supplier still leads to the reload below.
            Select Case cmb_Barsortiment.SelectedItem
                Case SuchArt.DB_KOE
                    objWareneingang.doWareneingangKOE(objGrunddaten.KOEZugang, txt_ELSPath.Text)
                Case SuchArt.DB_Bratavan
                    objWareneingang.doWareneingangBratavan(objGrunddaten.BratavanZugang, txt_ELSPath.Text)
                Case SuchArt.DB_UMBREIT
                    objWareneingang.doWareneingangUmbreit(objGrunddaten.UmbreitZugang, txt_ELSPath.Text)
                Case SuchArt.DB_KNV
                    objWareneingang.doWareneingangKNV(objGrunddaten.KNVZugang, txt_ELSPath.Text)
                Case Else
                    objutil.showMessageOK("Der angegebene Lieferant ist ungültig. Bitte wählen Sie einen gültigen Lieferanten", "Fehler")
            End Select

            initAndShowELS()
            ' Handlers that need clsWareneingang create their own before use.
            objWareneingang = Nothing
            ObjectHandler.WaitHandler.close()
        End If

    End Sub

    Private Sub initAndShowELS()
        ' The filter text is split at "|", so "a|b" gives the patterns a and b. A Nothing result
        ' closes the form.
        ListELS = objWareneingang.getELSList(txt_ELSPath.Text, cmb_ELSFilter.Text.ToString.Split(CChar("|")))
        If ListELS Is Nothing Then
            Me.Close()
            Exit Sub
        End If
        Try
            ' Errors while filling are swallowed, which can leave the grid partly filled.
            grdELS.Rows.Clear()
            For i As Integer = 0 To ListELS.Count - 1
                If ListELS(i) IsNot Nothing Then
                    grdELS.Rows.Add(ListELS(i).Number, ListELS(i).Pfad, ListELS(i).Dateiname, ListELS(i).Datum, "verarbeiten")
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub showELSPosition(ByVal ELS As clsBaseELS)
        Dim steuer As String
        ' The grid is cleared before the null check, so an unknown selection leaves it empty.
        grdELSPositionen.Rows.Clear()
        If ELS Is Nothing Then Exit Sub

        For i As Integer = 0 To ELS.Positionen.Count - 1
            With ELS.Positionen.Item(i)
                If ELS.Positionen.Item(i) IsNot Nothing Then
                    steuer = ""
                    ' Any value not listed leaves the rate text empty.
                    Select Case .MWST
                        Case TypMWSTArt.Halb
                            steuer = "7 %"
                        Case TypMWSTArt.Ohne
                            steuer = "0 %"
                        Case TypMWSTArt.Voll
                            steuer = "19 %"
                        Case TypMWSTArt.NichtDefiniert
                            steuer = ""
                    End Select
                    ' The fifth cell is Preis / 100 * Rabatt. For example, Preis 20 and Rabatt 25
                    ' give 5.
                    grdELSPositionen.Rows.Add(i + 1, .Artikelnummer, .MengeGeliefert, steuer, .Preis / 100 * .Rabatt, .Preis, .Rabatt)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Linear search that returns the first note with a matching Number, or Nothing. The cell value
    ''' arrives as Object and is converted to Integer.
    ''' </summary>
    Private Function getELSVIANummer(ByVal nummer As Integer) As clsBaseELS
        For i As Integer = 0 To ListELS.Count - 1
            If ListELS(i).Number = nummer Then
                Return ListELS(i)
            End If
        Next
        Return Nothing
    End Function

    Private Sub grdELS_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdELS.SelectionChanged
        If grdELS.CurrentRow IsNot Nothing Then
            showELSPosition(getELSVIANummer(grdELS.CurrentRow.Cells.Item(0).Value))
        End If
    End Sub

    Private Sub grdELS_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdELS.CellMouseDown
        If e.RowIndex >= 0 Then
            showELSPosition(getELSVIANummer(grdELS.Rows.Item(e.RowIndex).Cells.Item(0).Value))
        End If
    End Sub

    ''' <summary>
    ''' Shared by all three controls. The list is loaded here and again in initAndShowELS. Errors,
    ''' such as a missing selected item, are swallowed.
    ''' </summary>
    Private Sub cmb_Barsortiment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Barsortiment.SelectedIndexChanged, txt_ELSPath.TextChanged, cmb_ELSFilter.SelectedIndexChanged
        Try
            objWareneingang = New clsWareneingang(cmb_ELSFilter.SelectedItem, objGrunddaten.SettingsOrder, objdb)
            ListELS = objWareneingang.getELSList(txt_ELSPath.Text, cmb_ELSFilter.SelectedItem.ToString.Split(CChar("|")))
            initAndShowELS()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub grdELS_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdELS.CellMouseUp
        ' Only reacts to clicks in the "verarbeiten" column, not to header clicks.
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = grdELS.Rows(e.RowIndex).Cells("verarbeiten").ColumnIndex Then

            ObjectHandler.WaitHandler.show(Me)

            objWareneingang = New clsWareneingang(cmb_ELSFilter.Text, objGrunddaten.SettingsOrder, objdb)
            ' If the number is not found, Nothing is passed to ELSVerarbeiten.
            objWareneingang.ELSVerarbeiten(getELSVIANummer(grdELS.Rows.Item(e.RowIndex).Cells.Item(0).Value), ListOrders)

            ' The confirmation is shown whenever ELSVerarbeiten returns without an exception.
            objutil.showMessageOK("Der elektronische Lieferschein wurde verarbeitet", "ELS")
            initAndShowELS()

            ObjectHandler.WaitHandler.close()
        End If
    End Sub
End Class
