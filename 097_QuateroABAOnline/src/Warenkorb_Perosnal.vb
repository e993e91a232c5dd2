''' <summary>
''' Lets the user manage which personnel records are assigned to a mobile device. grdGeräte lists
''' devices from MobileGeräte. grdPDA_Adressen shows Personal_Mobile_View rows filtered by
''' PDA_Nummer, and grdPDA_AdressenSetzen reloads it after every add, delete or paste. Adding opens
''' Warenkorb_Adressen_Auswahl, then reads the rows this computer marked with Auswahl = 1 in
''' AdrAuswahlStapel and writes each one through RegieDaten.PDA_LINK. Copying and pasting through
''' the context menu keeps the source device in m_KopierenVonGerät until KopierePersonal runs for
''' the current device, and Senden forwards to the Warenkorb form given to the second constructor.
''' </summary>
Public Class Warenkorb_Perosnal : Inherits Quatero.Basis.Forms.EvrovanForm
    ''' <summary>
    ''' Key of the personnel row last read; AdresseLöschen overwrites it for every selected row it
    ''' deletes.
    ''' </summary>
    Private m_intKey As Long
    Private m_AdrGruppe As String


    ''' <summary>Mobile-Geräte-Nummer</summary>
    Private m_PDA_Nummer As Int32

    ''' <summary>
    ''' Editable query result whose DataTable backs BSAdressen; each reload replaces it.
    ''' </summary>
    Private SqlReAdressen As Basis.Datenbank.SqlConnectResult


    ''' <summary>
    ''' Source device for pasting; 0 means nothing has been copied, which disables the Einfügen menu
    ''' item.
    ''' </summary>
    Private m_KopierenVonGerät As Int32 = 0
    ''' <summary>
    ''' Assigned only by the constructor that takes a Warenkorb; Senden calls into it.
    ''' </summary>
    Private m_Warenkorb As Warenkorb
    Private Property PDA_Nummer() As Integer
        Get
            Return m_PDA_Nummer
        End Get
        Set(ByVal value As Integer)
            m_PDA_Nummer = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the hint, collapses Panel1 and sets the device number to -1 before the first load, so
    ''' that load runs with "WHERE PDA_Nummer=-1".
    ''' </summary>
    Private Sub Init()
        Basis.Forms.EvrovanMsgBox.Show("Bitte wählen Sie das Peronal aus, welches Sie übertragen möchten.", _
        Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "Heinweis zur Adressenzusammenstellung", "", _
        "Adressen_Mobile_Finden", "SuchenHinweis")
        Me.splitGeräteContainer.Panel1Collapsed = True
        m_PDA_Nummer = -1
        grdPDA_AdressenSetzen()
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub

    ''' <summary>
    ''' Init runs before m_Warenkorb is assigned, so nothing reached from Init may use it.
    ''' </summary>
    Public Sub New(ByVal frmWarenkorb As Warenkorb)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
        m_Warenkorb = frmWarenkorb


    End Sub


    ''' <summary>
    ''' CType throws InvalidCastException if the MonteurNummer column is not a
    ''' DataGridViewComboBoxColumn; the column is filled before grdGeräte gets its data.
    ''' </summary>
    Private Sub drpMonteurBesetzen()
        Dim ctrlBesetzen As New ControlsBesetzen
        Dim cmbxMonteur As DataGridViewComboBoxColumn
        cmbxMonteur = CType(grdGeräte.Columns("MonteurNummer"), DataGridViewComboBoxColumn)
        ctrlBesetzen.grdCmbxMonteurBesetzen(cmbxMonteur, grdGeräte)
    End Sub


    ''' <summary>
    ''' Reads only the first selected row and leaves both fields unchanged when nothing is selected.
    ''' </summary>
    Private Sub grdPDAAdressen_WerteLesen()
        If grdPDA_Adressen.SelectedRows.Count > 0 Then
            m_intKey = CType(grdPDA_Adressen.SelectedRows(0).Cells("intKey").Value, Long)
            m_AdrGruppe = CType(grdPDA_Adressen.SelectedRows(0).Cells("col_Gruppe").Value, String)
        End If
    End Sub

    Private Sub grdGeräteWerteLesen(ByVal Zeile As Int32)
    End Sub

    ''' <summary>
    ''' With AutoGenerateColumns off, only designer columns show; the Monteur list is filled before
    ''' binding, the first row is selected, then the grid is locked.
    ''' </summary>
    Private Sub grdGeräteSetzen()
        grdGeräte.AutoGenerateColumns = False
        drpMonteurBesetzen()
        grdGeräte.DataSource = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT * FROM MobileGeräte Order By Nummer")

        If grdGeräte.Rows.Count > 0 Then
            grdGeräte.Rows(0).Selected = True   ' Zeile mit Index 0 selektieren
            grdGeräteWerteLesen(0)
        End If
        grdGeräte.ReadOnly = True
    End Sub

    Private Sub grdPDA_AdressenSetzen()
        grdPDA_Adressen.AutoGenerateColumns = False
        ' The device number is concatenated into the SQL text, so the filter always matches the
        ' current value of PDA_Nummer.
        SqlReAdressen = RegieDaten.RegieAuftrag.SqlConnector.GetDataEdit("SELECT * FROM Personal_Mobile_View WHERE PDA_Nummer=" & Me.PDA_Nummer)
        BSAdressen.DataSource = SqlReAdressen.DataTable 'Adressen Versenden Anzeigen
        bNavAdressen.BindingSource = BSAdressen
        grdPDA_Adressen.DataSource = BSAdressen.DataSource
    End Sub


    Private Sub UgsDatenInPDALinkSchreiben()

        Dim pdaLink As RegieDaten.PDA_LINK

        ' Counts the rows marked Auswahl = 1 for this computer's id, which is quoted as a string
        ' in the filter.
        Dim CountAusgewählt As Int32 = RegieDaten.RegieAuftrag.SqlConnector.DCount("Auswahl", "AdrAuswahlStapel", "RechnerId = '" _
                    & RegieDaten.RegieAuftrag.SqlConnector.GetSqlComputerId _
                    & "' AND Auswahl = 1")

        If Basis.Datentypen.UtilInt.NumLeer(CountAusgewählt) Then
            Basis.Forms.EvrovanMsgBox.Show("Es wurden keine Adressen ausgewählt", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation)
            Exit Sub
        End If
        ' The group value is compared as text, so CStr produces Gruppe = '4'.
        Dim AdrGruppe As Adressen.Allgemein.AdrGruppe = 4
        Dim CountInAdresse As Int32 = RegieDaten.RegieAuftrag.SqlConnector.DCount("AdressID", "Adressen", _
                   "Gruppe = '" & CStr(AdrGruppe) & "'")
        ' Confirmation is asked only when every member of the group is selected: 12 of 12 asks, 5
        ' of 12 proceeds without asking.
        If CountAusgewählt = CountInAdresse Then
            If Basis.Forms.EvrovanMsgBox.Show("Alle Mitarbeiter " & CStr(CountInAdresse) & " übernehmen", _
                            Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, _
                            "Übernehmen", "Abbrechen", _
                            "MobileAdressenSelektieren", "Auswahl") <> Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                Exit Sub
            End If
        End If

        ' Reads the same marked rows again, now with the Nummer and Gruppe that PDA_LINK needs.
        Dim dTabel As DataTable = RegieDaten.RegieAuftrag.SqlConnector.GetData("Select Nummer,Gruppe FROM AdrAuswahlStapel" & _
        " WHERE RechnerID='" & RegieDaten.RegieAuftrag.SqlConnector.GetSqlComputerId() & _
        "' AND Auswahl=1")

        ' One PDA_LINK serves all rows; each pass overwrites intKey and AdrGruppe and sets
        ' DatenAufPDA before SchreibenPersonal.
        pdaLink = New RegieDaten.PDA_LINK(PDA_Nummer)

        For Each zeile As DataRow In dTabel.Rows
            pdaLink.intKey = CType(zeile("Nummer"), Int32)
            pdaLink.AdrGruppe = CType(zeile("Gruppe"), Int16)
            pdaLink.DatenAufPDA = True
            pdaLink.SchreibenPersonal()
        Next

        grdPDA_AdressenSetzen()

    End Sub


    Private Sub AdresseAnlegen()
        ' Guard: without a device number the user is sent back to the device grid.
        If Basis.Datentypen.UtilInt.NumLeer(PDA_Nummer) Then
            Basis.Forms.EvrovanMsgBox.Show("Bitte wählen Sie zuerst ein Mobiles-Gerät auf der linken Seite des Bildschirms aus", Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation)
            Me.grdGeräte.Focus()
            Exit Sub
        End If

        Dim frmWarenkorbAdressen_Auswahl As New Warenkorb_Adressen_Auswahl(Adressen.Allgemein.AdrGruppe.Personal)
        ' ShowDialog blocks until the dialog closes, so the marks it leaves in AdrAuswahlStapel
        ' exist before they are written; only the count check can stop the write.
        frmWarenkorbAdressen_Auswahl.ShowDialog()
        UgsDatenInPDALinkSchreiben()
    End Sub

    Private Sub btnAnlegen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click
        AdresseAnlegen()
    End Sub

    ''' <summary>
    ''' Entering any device row reloads the personnel list for PDA_Nummer.
    ''' </summary>
    Private Sub grdGeräte_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
    Handles grdGeräte.RowEnter
        grdGeräteWerteLesen(e.RowIndex)
        grdPDA_AdressenSetzen()
    End Sub

    Private Sub AdresseLöschen()
        Dim PDALink As New RegieDaten.PDA_LINK(PDA_Nummer)

        ' The result is used as an Integer: 2 leaves without change, 6 deletes the selected rows
        ' one by one, and any other value passes True to LöschePersonal for the whole list.
        Dim Wahl As Integer = CInt(Basis.Forms.EvrovanMsgBox.Show("Möchten Sie nur das selektierte oder das gesamte Personal entfernen",
        Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNoCustum, "selektiertes Personal entfernen",
         "Personal komplett entfernen", "Personal aus Übergabe entfernen"))
        If Wahl = 2 Then Exit Sub
        If Wahl = 6 Then
            For Each row As DataGridViewRow In grdPDA_Adressen.SelectedRows
                m_intKey = CType(row.Cells("intKey").Value, Long)
                ' CInt throws OverflowException for a key outside the Int32 range.
                PDALink.intKey = CInt(m_intKey)
                PDALink.LöschePersonal(False)
            Next
        Else
            'ganze Liste löschen, oder für den Benutzer Ausblenden
            PDALink.LöschePersonal(True)
        End If
        grdPDA_AdressenSetzen()
    End Sub

    Private Sub btnLöschen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        AdresseLöschen()
    End Sub

    ''' <summary>
    ''' Copy only remembers the current device; nothing is written until Einfügen.
    ''' </summary>
    Protected Sub popUp_Adressen_Kopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' die PDA-Nummer behalten
        m_KopierenVonGerät = PDA_Nummer
    End Sub

    ''' <summary>
    ''' Copies every personnel record from the stored device into the current one, then resets the
    ''' source to 0 so Einfügen stays disabled until the next copy.
    ''' </summary>
    Protected Sub popUp_Adressen_Einfügen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Basis.Forms.EvrovanMsgBox.Show("Möchten Sie das gesamte Personal von Gerät:" + m_KopierenVonGerät.ToString + " kopieren",
                                       Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo,
                                       "Personal kopieren",
                                       "Abbrechen", "Personal von Geräten kopieren") <> Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then Exit Sub

        Dim PDALink As New RegieDaten.PDA_LINK(PDA_Nummer)
        PDALink.KopierePersonal(Me.m_KopierenVonGerät)
        m_KopierenVonGerät = 0
        grdPDA_AdressenSetzen()

    End Sub

    Private Sub grdGeräte_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdGeräte.MouseDown
        Dim RowIndex As Integer
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' HitTest returns -1 for headers or empty space, and then no menu is shown.
            RowIndex = grdGeräte.HitTest(e.X, e.Y).RowIndex
            If RowIndex < 0 Then
                Exit Sub
            End If
            grdGeräteWerteLesen(RowIndex)
            Dim pPopup As New Basis.Forms.PopUp(Me)
            pPopup.AddItem("Kopieren", AddressOf popUp_Adressen_Kopieren_Click)
            ' The third argument enables Einfügen only after Kopieren has stored a source device.
            pPopup.AddItem("Einfügen", AddressOf popUp_Adressen_Einfügen_Click, m_KopierenVonGerät <> 0)
            pPopup.Show()
        End If
    End Sub

    ''' <summary>
    ''' Delegates sending to the Warenkorb form.
    ''' </summary>
    Private Sub Senden()
        m_Warenkorb.DatenSenden()
    End Sub

    Private Sub grdPDA_Adressen_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdPDA_Adressen.MouseDown
        Dim RowIndex As Integer
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Same guard as the device grid: no menu unless a personnel row is under the cursor.
            RowIndex = grdPDA_Adressen.HitTest(e.X, e.Y).RowIndex
            If RowIndex < 0 Then
                Exit Sub
            End If

            Dim pPopup As New Basis.Forms.PopUp(Me)
            pPopup.AddItem("Anlegen", AddressOf AdresseAnlegen)
            pPopup.AddItem("Löschen", AddressOf AdresseLöschen)
            pPopup.AddItem("Senden", AddressOf Senden)
            pPopup.Show()
        End If
    End Sub

End Class
