' Lists the booked work entries (Art 'W') of one installation from the project cost-center table,
' starting at a date taken from the tree provider, in a grid with a navigator and a totals footer.
' ShowZeiten must run first: it loads the data and stores Anlage and Adresse, which the button and
' the popup entry then pass to the Access application. A right-click on the form or on a grid row
' builds a popup with this form's own entry followed by the tree provider's entries. Prices are
' negated in the query, and both price cells are coloured by the sign of the row total.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datenbank

Public Class KDDetailZeiten
    Inherits EvrovanForm
    Implements IKDDetailForm


#Region " Eigenschaften "

    Public Property Anlage As KDAnlage

    Public Property Adresse As Adresse

    Property MainForm As IBaumMainForm Implements IKDDetailForm.MainForm

    Property KDBaum As KDBaumProvider Implements IKDDetailForm.KDBaum

#End Region

#Region " New, Load, Close "

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        MainForm = nMainForm
        ' Sets the main form's help context to 3000 while this form is created.
        MainForm.EvrovanFormHilfeKontext = 3000
        KDBaum = nKDBaum

        EvrovanFormMouseDownEnabled = True
        ' Sends form mouse-downs to Form_MouseDown so a right-click opens the popup.
        EvrovanFormMouseDownOption.MouseDownEvent = New MouseEventHandler(AddressOf Form_MouseDown)

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub KDDetailZeiten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    Private Sub KDDetailZeiten_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

#End Region

#Region " Detailansicht "

    Public Sub ShowZeiten(ByVal nAnlage As KDAnlage, ByVal nAdresse As Adresse)
        ' If either argument is missing, the stored values and the grid keep their previous
        ' contents.
        If nAnlage Is Nothing OrElse nAdresse Is Nothing Then Exit Sub

        Anlage = nAnlage
        Adresse = nAdresse

        ' Einzelpreis and Gesamtpreis are multiplied by -1, and isnull turns a missing Menge or
        ' Einzelpreis into 0. For example, Menge 2 and Einzelpreis -30 give Einzelpreis 30 and
        ' Gesamtpreis 60. Values are quoted through SqlText, and the newest bookings come first.
        Dim myZeiten As DataTable = KDConnect.SqlConnector.GetData( _
            " SELECT Buchungsdatum As Datum, KST, Kostenart, RessID As PersonalNr, Bemerkung, Menge, Einzelpreis * (-1) As Einzelpreis, " & _
            "  isnull(Menge,0)*isnull(Einzelpreis,0) * (-1) As Gesamtpreis" & _
            " FROM Projekt_Kostenstellen " & _
            " WHERE Art='W' AND ProjektNr='" & SqlText(Anlage.AnlageID) & "' " & _
            " AND  BuchungsDatum>='" & SqlText(UtilDate.DateToSQLFormat(KDBaum.KDZeitenAbDatum)) & "' " & _
            " ORDER BY BuchungsDatum DESC")
        bsZeiten.DataSource = myZeiten
        ' Clearing the source first makes the grid rebuild its columns from the new table, so the
        ' lookups by alias name below find them.
        grdZeiten.DataSource = Nothing
        grdZeiten.DataSource = bsZeiten
        grdZeiten.Columns("Menge").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdZeiten.Columns("Menge").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        grdZeiten.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        grdZeiten.SetColumnFormat("Einzelpreis", EvrovanDataGridViewColumnFormat.Betrag)
        grdZeiten.SetColumnFormat("Gesamtpreis", EvrovanDataGridViewColumnFormat.Betrag)
        bNavZeiten.BindingSource = bsZeiten
        grdZeitenFooter.SetFooterColumnBetragFormat("Gesamtpreis")
        grdZeitenFooter.Refresh()
        grdZeiten.Focus()

    End Sub

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a quoted SQL string literal.
    ''' </summary>
    Private Shared Function SqlText(ByVal wert As Object) As String
        Return System.Convert.ToString(wert).Replace("'", "''")
    End Function

#End Region

#Region " PopUp "

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right _
        AndAlso KDBaum IsNot Nothing Then
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub grdZeiten_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdZeiten.CellMouseDown
        If e.RowIndex >= 0 AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            ' Makes the clicked row the current record before the menu opens.
            bsZeiten.Position = e.RowIndex
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub grdZeiten_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles grdZeiten.CellPainting
        ' The Columns.Count check keeps the name lookups from running before any data is bound.
        If e.RowIndex >= 0 AndAlso grdZeiten.Columns.Count > 0 _
        AndAlso (e.ColumnIndex = grdZeiten.Columns("Gesamtpreis").Index OrElse e.ColumnIndex = grdZeiten.Columns("Einzelpreis").Index) Then
            ' Both price columns take their colour from Gesamtpreis. A total of 60 shows dark
            ' cyan, and white when selected. A total of -15 stays red even when selected. A zero
            ' or empty value leaves the default style.
            Dim myBetrag As Double = UtilDouble.NZ(grdZeiten("Gesamtpreis", e.RowIndex).Value)
            If myBetrag > 0 Then
                e.CellStyle.ForeColor = Color.DarkCyan
                e.CellStyle.SelectionForeColor = Color.White
            ElseIf myBetrag < 0 Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If
    End Sub

#End Region

#Region " Popups eincodieren "

    Private Sub CreatePopUpMenue()
        ' This form's entry goes first, then the tree provider adds its own entries to the same
        ' menu.
        Dim pop As New Forms.PopUp(Me)
        pop.AddItem("Einsätze / Zeiten", "Kostenueberw", New EventHandler(AddressOf popUp_EinsätzeZeiten_Click))
        KDBaum.CreatePopUpMenue(pop)
    End Sub

#End Region

#Region " Workspace - Buttons und Events "

    Private Sub EinstätzeZeiten()
        ' The call is skipped in test mode, and also when ShowZeiten has not yet stored an
        ' installation and an address.
        If App.CheckIsTest Then Exit Sub

        If Anlage Is Nothing OrElse Adresse Is Nothing Then Exit Sub
        App.AccessApplication.Run("KD_EinsätzeZeiten_KostenAnzeigen", Adresse.Nummer, Anlage.AnlageID)
    End Sub

    Private Sub btnEinsätzeZeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinsätzeZeiten.Click
        EinstätzeZeiten()
    End Sub

#End Region

#Region "     IKDDETAILFORM "

    ''' <summary>
    ''' The view only displays data, so there is nothing to save.
    ''' </summary>
    Public Sub Speichern() Implements IKDDetailForm.Speichern
        ' nothing to do
    End Sub

#End Region


#Region "     POPUPS "

    ''' <summary>
    ''' The popup entry runs the same action as the button.
    ''' </summary>
    Protected Sub popUp_EinsätzeZeiten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        EinstätzeZeiten()
    End Sub

#End Region
End Class
