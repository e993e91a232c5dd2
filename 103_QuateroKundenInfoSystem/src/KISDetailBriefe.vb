' Shows the letters of one address in a grid in the KIS detail area and opens the selected letter
' on request. ShowBriefe loads the list through KISConnect into bsBriefe, which feeds both the
' grid and the navigator. A right click on a grid row or on the form builds a popup menu. That
' menu offers the selected letter first and then the tree provider's entries. The button and the
' popup entry both end in BriefAnzeigen.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls

Public Class KISDetailBriefe
    Implements IKISDetailForm

    Public Property Adresse() As Adressen.Allgemein.Adresse
    Public Property MainForm() As Allgemein.IBaumKISMainForm
    Public Property KISBaum() As KISBaumProvider

    Public Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Both arguments may be Nothing, as the parameterless constructor passes; the help context is
    ''' then left unset.
    ''' </summary>
    Public Sub New(ByVal MainForm As Allgemein.IBaumKISMainForm, ByVal KISBaum As KISBaumProvider)
        InitializeComponent()
        Me.MainForm = MainForm
        If Not IsNothing(Me.MainForm) Then
            Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS
        End If
        Me.KISBaum = KISBaum

        EvrovanFormMouseDownEnabled = True
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
    End Sub

    ''' <summary>
    ''' A Nothing address returns at once and leaves the previous list showing.
    ''' </summary>
    Public Sub ShowBriefe(ByVal Adr As Adressen.Allgemein.Adresse)
        If IsNothing(Adr) Then
            Return
        End If

        Me.Adresse = Adr

        ' Column settings are saved only once the grid has columns, that is, from the second call
        ' on.
        If Me.grdBriefe.ColumnCount > 0 Then
            Me.grdBriefe.SaveOptions()
        End If

        Me.bsBriefe.DataSource = KISConnect.GetBriefeListe(Me.Adresse)

        Me.grdBriefe.EvrovanDGVColsNotInvisible = {"KundenNr"}

        ' Clearing first makes the grid rebind even though bsBriefe is the same object on every
        ' call.
        Me.grdBriefe.DataSource = Nothing
        Me.grdBriefe.DataSource = Me.bsBriefe

        ' Formats are set after rebinding, because rebinding rebuilds the columns.
        Me.grdBriefe.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        Me.grdBriefe.SetColumnFormat("UnsereNachrichtVom", EvrovanDataGridViewColumnFormat.Datum)
        Me.grdBriefe.SetColumnFormat("IhreNachrichtVom", EvrovanDataGridViewColumnFormat.Datum)

        Me.bNavBriefe.BindingSource = bsBriefe

        Me.grdBriefe.Focus()
    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not IsNothing(KISBaum) Then
            Me.CreatePopUpMenue()
        End If
    End Sub

    Private Sub grdBriefe_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdBriefe.CellMouseDown
        If e.RowIndex >= 0 Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ' The clicked row becomes the current record before the menu reads the selection.
                bsBriefe.Position = e.RowIndex
                Me.CreatePopUpMenue()
            End If
        End If
    End Sub

    Private Sub CreatePopUpMenue()
        Dim popUpMenue As PopUp = New PopUp(Me)

        If grdBriefe.SelectedRows.Count > 0 Then
            popUpMenue.AddItem("Brief " & UtilString.NZ(grdBriefe.SelectedRows(0).Cells("BriefID").Value) & " anzeigen", "Brief", AddressOf popUp_BriefAnzeigen_Click)
        End If

        ' The tree provider adds its own entries after the letter entry.
        KISBaum.CreatePopUpMenue(popUpMenue)
    End Sub

    Private Sub BriefAnzeigen()
        If Me.grdBriefe.SelectedRows.Count > 0 Then
            Dim BriefID As Integer = UtilInt.NZ(Me.grdBriefe.SelectedRows(0).Cells("BriefID").Value)
            Dim KundenNr As Integer = UtilInt.NZ(Me.grdBriefe.SelectedRows(0).Cells("KundenNr").Value)
            ' If the letter ID or customer number is not positive, nothing opens.
            If BriefID > 0 AndAlso KundenNr > 0 Then
                Me.Cursor = Windows.Forms.Cursors.WaitCursor
                Dim Brief As KISBrief = New KISBrief(BriefID, KundenNr, 1)
                Brief.ShowBrief()
                Me.Cursor = Windows.Forms.Cursors.Default
            End If
        End If
    End Sub

    Private Sub btnBriefAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBriefAnzeigen.Click
        BriefAnzeigen()
    End Sub

    Protected Sub popUp_BriefAnzeigen_Click(ByVal sender As Object, ByVal e As EventArgs)
        BriefAnzeigen()
    End Sub

End Class
