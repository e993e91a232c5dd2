' A form for assembling the articles that belong to one mobile device: a grid of that device's
' articles plus a device grid whose panel starts collapsed. Articles are added by opening the
' article search dialog and then writing every ArtikelUGS row marked for transfer under the
' current ProgID into PDA_LINK for the current device. Articles are removed one by one or all at
' once, copied between devices through right-click menus, and sent through the owning Warenkorb
' form. After each change the article grid is reloaded, and the filter in grdPDA_ArtikelSetzen
' decides what is shown.
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Quatero.RegieDaten
Imports Quatero.Artikel.Daten
Imports Quatero.Basis.vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class Warenkorb_Artikel
    Inherits EvrovanForm

    Dim m_HKZ As String
    Dim m_Bestellnr As String
    Dim m_intKey As Integer
    Dim m_PDA_Nummer As Integer
    ''' <summary>
    ''' Holds the editable query result behind BSArtikel. It is replaced on every reload of the
    ''' article grid.
    ''' </summary>
    Dim SqlReArtikel As Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Source device for a pending copy. The value 0 means nothing has been copied yet, so a device
    ''' with number 0 can never serve as a copy source.
    ''' </summary>
    Dim m_KopierenVonGerät As Integer = 0
    ''' <summary>
    ''' Only assigned by the constructor that takes a Warenkorb. Senden depends on it.
    ''' </summary>
    Dim m_Warenkorb As Warenkorb

#Region "Private Methoden"
    ' /* COD+
    ' * ----------------------------------------------
    ' * Funktion    : Init
    ' *
    ' * Kommentar   : Initialisieren eines Bildschirms
    ' *
    ' * Erstellt    : 30.03.07
    ' *
    ' * Argument    : void
    ' *
    ' * Returncode  : void
    ' * --------------------------------------------
    ' * COD-
    ' */
    Private Sub Init()
        ' Shows the hint about choosing articles through the search, then hides the device panel
        ' and starts with device -1, so the first load lists only rows stored under PDA_Nummer -1.
        EvrovanMsgBox.Show("Bitte wählen Sie mit Hilfe der Artikelsuche die Artikel, die Sie übertragen möchten.", EvrovanMsgBoxStyle.PictureInformation, "Heinweis zur Artikelzusammenstellung", "", "Artikel_Mobile_Finden", "SuchenHinweis")
        Me.splitGeräteContainer.Panel1Collapsed = True
        PDA_Nummer = -1
        grdPDA_ArtikelSetzen()
    End Sub

    ''' <summary>
    ''' Datagrid mit der Artikelliste für das gerade gewählte mobile Gerät füllen
    ''' </summary>
    ''' <remarks>
    ''' Ab sofort werden nur Dinge angezeigt, die auch eine Bestellnummer haben.
    ''' </remarks>
    Private Sub grdPDA_ArtikelSetzen()
        Me.grdPDA_Artikel.AutoGenerateColumns = False
        ' Only rows with both a non-empty BestellNr and a non-empty HKZ are listed. isnull turns
        ' NULL into an empty string, so NULL and blank values are excluded alike.
        SqlReArtikel = RegieDaten.RegieAuftrag.SqlConnector.GetDataEdit("SELECT * FROM Artikel_Mobile_View WHERE PDA_Nummer=" & PDA_Nummer & " AND isnull(BestellNr,'')<>'' AND isnull(HKZ,'')<>''")
        BSArtikel.DataSource = SqlReArtikel.DataTable
        Me.bNavArtikel.BindingSource = BSArtikel
        Me.grdPDA_Artikel.SetColumnFormat("col_Brutto", EvrovanDataGridViewColumnFormat.Betrag)
        ' The grid binds to the DataTable itself, while the navigator binds to BSArtikel.
        Me.grdPDA_Artikel.DataSource = BSArtikel.DataSource
    End Sub

    Private Sub UgsDatenInPDALinkSchreiben()

        Dim sqlcmd As SqlClient.SqlCommand = RegieDaten.RegieAuftrag.SqlConnector.CreateSqlCommand
        ' Uebernehmen<>0 picks the articles marked for transfer under this program's ProgID.
        sqlcmd.CommandText = "Select Nummer FROM ArtikelUGS WHERE ProgID=@ProgID AND Uebernehmen<>0"
        sqlcmd.Parameters.AddWithValue("@ProgID", AllgemeineFunktionen.GetProgId())

        ' Gives the query up to 300 seconds before the command times out.
        sqlcmd.CommandTimeout = 300
        Dim UgsTabelle As DataTable = RegieDaten.RegieAuftrag.SqlConnector.GetData(sqlcmd)

        ' A single PDA_LINK for the current device is reused. Only intKey and DatenAufPDA change
        ' before each write.
        Dim PDALink As New RegieDaten.PDA_LINK(PDA_Nummer)

        For Each Zeile As DataRow In UgsTabelle.Rows
            PDALink.intKey = CInt(Zeile("Nummer"))
            PDALink.DatenAufPDA = True
            PDALink.SchreibenArtikel()
        Next

        ' Reloads the grid so the newly written articles appear, as far as they pass the BestellNr
        ' and HKZ filter.
        grdPDA_ArtikelSetzen()

    End Sub
#End Region

#Region "Konstruktor"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Init()
    End Sub

    Public Sub New(ByVal frmWarenkorb As Warenkorb)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_Warenkorb = frmWarenkorb
        ' Init runs after InitializeComponent because it uses the grids and the split container.
        Init()

    End Sub
#End Region
    Private Sub drpMonteurBesetzen()
        Dim ControlsBesetzenObject As New ControlsBesetzen

        ControlsBesetzenObject.grdCmbxMonteurBesetzen(Me.grdGeräte.Columns("MonteurNummer"), Me.grdGeräte)
    End Sub

    ''' <summary>
    ''' Reads the key of the first selected row and leaves m_intKey unchanged when nothing is
    ''' selected.
    ''' </summary>
    Private Sub grdPDAArtikel_WerteLesen()
        If Me.grdPDA_Artikel.SelectedRows.Count > 0 Then
            m_intKey = CType(Me.grdPDA_Artikel.SelectedRows(0).Cells("intKey").Value, Integer)
        End If
    End Sub

    Private Sub grdGeräteWerteLesen(ByVal Zeile As Integer)

    End Sub

    Private Sub grdGeräteSetzen()
        Me.grdGeräte.AutoGenerateColumns = False
        drpMonteurBesetzen()
        ' drpMonteurBesetzen runs before the data is bound, so the MonteurNummer column already
        ' has its combo list when the rows arrive.
        Me.grdGeräte.DataSource = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT * FROM MobileGeräte Order By Nummer")

        ' Selects the first device so that a device row is active right after loading.
        If Me.grdGeräte.Rows.Count > 0 Then
            Me.grdGeräte.Rows(0).Selected = True
            grdGeräteWerteLesen(0)
        End If
        Me.grdGeräte.ReadOnly = True

    End Sub

    Private Sub ArtikelAnlegen()
        Dim PDA_ArtRecord As Artikel.Artikel_Suchen
        ' Uses UtilInt.NumLeer on PDA_Nummer to decide whether a device has been chosen before the
        ' search is opened.
        If UtilInt.NumLeer(PDA_Nummer) Then
            EvrovanMsgBox.Show("Bitte wählen Sie zuerst ein Mobiles Gerät auf der linken Seite des Bildschirms aus")
            Me.grdGeräte.Focus()
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The search dialog is modal. The transfer in the next steps runs only after it
            ' closes, whatever the user did in it.
            PDA_ArtRecord = New Artikel.Artikel_Suchen(True, ArtikelSuche.AufrufModul.Regie, "", "", False)
            PDA_ArtRecord.ShowDialog()
            Me.Cursor = Cursors.WaitCursor
            UgsDatenInPDALinkSchreiben()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' bei Klick auf + neuer Artikel
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click
        ArtikelAnlegen()
    End Sub

    ''' <summary>
    ''' Entering a device row reloads the article grid for PDA_Nummer.
    ''' </summary>
    Private Sub grdGeräte_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdGeräte.RowEnter
        grdGeräteWerteLesen(e.RowIndex)
        grdPDA_ArtikelSetzen()
    End Sub
    ''' <summary>
    ''' Löscht uns einen oder alle Artikel
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ArtikelLöschen()
        Dim r As DataGridViewRow
        Dim PDALink As New RegieDaten.PDA_LINK(PDA_Nummer)
        ' nur Dieses löschen oder alle
        Select Case EvrovanMsgBox.Show("Möchten Sie nur die selektierten oder alle Artikel entfernen", EvrovanMsgBoxStyle.ButtonYesNoCustum, "selektierte Artikel entfernen", "alle Artikel entfernen", "Artikel entfernen")
            ' On cancel the method returns early, so the grid is not reloaded.
            Case EvrovanMsgBoxResult.EvrovanCancel
                'nichts tun. 
                Exit Sub
            ' Deletes each selected row by its intKey. m_intKey ends up holding the key of the
            ' last row deleted.
            Case EvrovanMsgBoxResult.EvrovanYes
                'nur diesen Löschen.
                For Each r In Me.grdPDA_Artikel.SelectedRows
                    m_intKey = CInt(r.Cells("intKey").Value)

                    PDALink.intKey = m_intKey
                    PDALink.LöscheArtikel(False)
                Next
            ' Any other result, including the "alle Artikel entfernen" button, removes every
            ' article of the current device with LöscheArtikel(True).
            Case Else
                'alle Löschen
                PDALink.LöscheArtikel(True)
        End Select
        grdPDA_ArtikelSetzen()
    End Sub

    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        ArtikelLöschen()
    End Sub

    Protected Sub popUp_Artikel_Kopieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only remembers the source device. Nothing is copied until Einfügen is confirmed.
        m_KopierenVonGerät = PDA_Nummer

    End Sub

    Protected Sub popUp_Artikel_Einfügen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If EvrovanMsgBox.Show("Möchten Sie alle Artikel von Gerät:" & m_KopierenVonGerät.ToString & " kopieren", EvrovanMsgBoxStyle.ButtonYesNo, "Artikel kopieren", "Abbrechen", "Artikel von Geräten kopieren") = EvrovanMsgBoxResult.EvrovanYes Then
            Dim PDALink As New RegieDaten.PDA_LINK(PDA_Nummer)

            PDALink.KopiereArtikel(m_KopierenVonGerät)
            ' Resetting to 0 disables Einfügen again, so each paste needs a fresh Kopieren.
            m_KopierenVonGerät = 0
            grdPDA_ArtikelSetzen()
        End If
    End Sub

    Private Sub grdGeräte_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdGeräte.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' HitTest returns row index -1 for the header, so the menu opens only on data rows.
            Dim hit As DataGridView.HitTestInfo = Me.grdGeräte.HitTest(e.X, e.Y)

            ' If liegt auf Row und nicht auf Überschrift
            If hit.RowIndex >= 0 Then

                Me.grdGeräteWerteLesen(hit.RowIndex)

                With New PopUp(Me)

                    .AddItem("Kopieren", AddressOf popUp_Artikel_Kopieren_Click)

                    ' The third argument enables Einfügen only while a copy source is remembered.
                    .AddItem("Einfügen", AddressOf popUp_Artikel_Einfügen_Click, m_KopierenVonGerät <> 0)
                    .Show()

                End With
            End If
        End If
    End Sub

    Private Sub Senden()
        ' Hands the sending over to the owning Warenkorb form.
        m_Warenkorb.DatenSenden()
    End Sub

    Private Sub grdPDA_Artikel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdPDA_Artikel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim hit As DataGridView.HitTestInfo = Me.grdPDA_Artikel.HitTest(e.X, e.Y)

            ' If liegt auf Row und nicht auf Überschrift
            If hit.RowIndex >= 0 Then
                ' This menu offers the same actions as the buttons, plus sending.
                With New PopUp(Me)
                    .AddItem("Anlegen", AddressOf ArtikelAnlegen)
                    .AddItem("Löschen", AddressOf ArtikelLöschen)
                    .AddItem("Senden", AddressOf Senden)

                    .Show()

                End With
            End If
        End If

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#Region "Properties"
    ''' <summary>
    ''' Set to -1 in Init. Its value is used in the article query and in every PDA_LINK this form
    ''' creates.
    ''' </summary>
    Private Property PDA_Nummer() As Integer
        Get
            Return m_PDA_Nummer
        End Get
        Set(ByVal Value As Integer)
            m_PDA_Nummer = Value
        End Set
    End Property
#End Region

End Class
