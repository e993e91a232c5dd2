' A form for choosing a mobile device and managing the customer addresses assigned to it. Entering
' a device row, or any add, delete or copy action, ends in grdPDA_AdressenSetzen, which reloads
' the address grid for the current PDA_Nummer. Adding opens a selection dialog, then writes every
' address marked for this computer in AdrAuswahlStapel through a PDA_LINK for the device. Copying
' is a two-step context menu: Kopieren stores the current device as the source, and Einfügen
' copies that device's addresses into the current one.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank
Imports Quatero.RegieDaten
Imports Quatero.Controls

Imports Quatero.Adressen

Public Class Warenkorb_Adressen
    Inherits EvrovanForm

    ''' <summary>
    ''' Key and group of the selected address row, set by grdPDAAdressen_WerteLesen and, for the
    ''' key, by each pass of the selective delete.
    ''' </summary>
    Private m_intKey As Long
    Private m_AdrGruppe As String
    Private m_PDA_Nummer As Int32
    ''' <summary>
    ''' Keeps the editable query result whose DataTable feeds the address grid, replaced on every
    ''' reload.
    ''' </summary>
    Private SqlReAdressen As SqlConnectResult
    ''' <summary>
    ''' Copy source device; 0 (the Int32 value of Nothing) means no source is stored.
    ''' </summary>
    Private m_KopierenVonGerät As Int32 = 0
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
    ''' Shared by both constructors: shows the hint, hides the device panel, sets the device number
    ''' to -1 and loads the address grid for it.
    ''' </summary>
    Private Sub Init()
        EvrovanMsgBox.Show("Bitte wählen Sie die Kunden aus, welche Sie übertragen möchten.", _
                        CType(200, Basis.Forms.EvrovanMsgBoxStyle), _
                        "Heinweis zur Adressenzusammenstellung", _
                        "", _
                        "Adressen_Mobile_Finden", _
                        "SuchenHinweis")

        splitGeräteContainer.Panel1Collapsed = True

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
    ''' Keeps the basket form so Senden can call its DatenSenden; Init runs before the field is
    ''' assigned.
    ''' </summary>
    Public Sub New(ByVal frmWarenkorb As Warenkorb)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
        m_Warenkorb = frmWarenkorb
    End Sub

    Private Sub drpMonteurBesetzen()
        Dim CntrB As New ControlsBesetzen
        CntrB.grdCmbxMonteurBesetzen(grdGeräte.Columns("MonteurNummer"), grdGeräte)
    End Sub

#Region "grdPDAAdressen"

#Region "WerteLesen"
    ''' <summary>
    ''' Reads only the first selected row; with no selection the stored key and group keep their old
    ''' values.
    ''' </summary>
    Private Sub grdPDAAdressen_WerteLesen()
        If grdPDA_Adressen.SelectedRows.Count > 0 Then
            m_intKey = CLng(grdPDA_Adressen.SelectedRows(0).Cells("intKey").Value)
            m_AdrGruppe = CStr(grdPDA_Adressen.SelectedRows(0).Cells("col_Gruppe").Value)
        End If
    End Sub

#End Region

#Region "WerteSetzen"
    Private Sub grdGeräteWerteLesen(ByVal Zeile As Integer)

    End Sub

    ''' <summary>
    ''' The Monteur combo column is filled before the grid gets its data source, so the
    ''' MonteurNummer values can show in it. Without AutoGenerateColumns only the designer's columns
    ''' are shown.
    ''' </summary>
    Private Sub grdGeräteSetzen()
        grdGeräte.AutoGenerateColumns = False
        drpMonteurBesetzen()
        grdGeräte.DataSource = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT * FROM MobileGeräte Order By Nummer")
        If grdGeräte.Rows.Count > 0 Then
            grdGeräte.Rows(0).Selected = True
            grdGeräteWerteLesen(0)
        End If
        grdGeräte.ReadOnly = True

    End Sub


    ''' <summary>
    ''' The query is built from PDA_Nummer, so it shows only addresses linked to the current device;
    ''' at -1 from Init it shows those stored under -1. The grid is bound to the same DataTable the
    ''' binding source wraps, so the navigator and the grid show the same rows.
    ''' </summary>
    Private Sub grdPDA_AdressenSetzen()
        grdPDA_Adressen.AutoGenerateColumns = False

        SqlReAdressen = RegieDaten.RegieAuftrag.SqlConnector.GetDataEdit("SELECT * FROM Adressen_Mobile_View WHERE PDA_Nummer=" & CStr(PDA_Nummer))

        BSAdressen.DataSource = SqlReAdressen.DataTable
        bNavAdressen.BindingSource = BSAdressen
        grdPDA_Adressen.DataSource = BSAdressen.DataSource
    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Writes the addresses ticked for this computer in AdrAuswahlStapel to the current device.
    ''' </summary>
    Private Sub UgsDatenInPDALinkSchreiben()
        Dim ZA As Int32
        ZA = RegieDaten.RegieAuftrag.SqlConnector.DCount("Auswahl", "AdrAuswahlStapel", "RechnerId = '" & RegieDaten.RegieAuftrag.SqlConnector.GetSqlComputerId & "'" & _
                " AND Auswahl = 1")

        ' Stops with a message when UtilInt.NumLeer judges the count of ticked rows as empty.
        If UtilInt.NumLeer(ZA) Then
            EvrovanMsgBox.Show("Es wurden keine Adressen ausgewählt", _
                        Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly)
            Exit Sub
        End If
        ' Compares against all addresses of group 1. If the ticked count equals it, e.g. 250 of
        ' 250, the user must confirm taking them all, and only a result of 6 continues.
        Dim AdrGruppe As Int32 = 1
        Dim ZK As Int32 = RegieDaten.RegieAuftrag.SqlConnector.DCount("AdressID", "Adressen", "Gruppe = '" & AdrGruppe & "'")
        If ZA = ZK Then
            Dim Rück As EvrovanMsgBoxResult
            Rück = EvrovanMsgBox.Show("Alle Adressen " & ZK & " übernehmen", CType(4, Basis.Forms.EvrovanMsgBoxStyle), "Übernehmen", "Abbrechen", "MobileAdressenSelektieren", "Auswahl")

            If Not Rück = 6 Then
                Exit Sub
            End If
        End If

        Dim DT As DataTable
        DT = RegieDaten.RegieAuftrag.SqlConnector.GetData("Select Nummer,Gruppe FROM AdrAuswahlStapel WHERE RechnerID='" & _
                        RegieDaten.RegieAuftrag.SqlConnector.GetSqlComputerId & "' AND Auswahl=1")

        ' One PDA_LINK is reused for every row; each pass overwrites its key and group before
        ' SchreibenKunden writes that customer.
        Dim LK As New PDA_LINK(Me.PDA_Nummer)
        For Each row As System.Data.DataRow In DT.Rows
            LK.intKey = CInt(row("Nummer"))
            LK.AdrGruppe = CShort(row("Gruppe"))
            LK.DatenAufPDA = True
            LK.SchreibenKunden()
        Next
        Me.grdPDA_AdressenSetzen()
    End Sub

    Private Sub AdresseAnlegen()
        ' Blocks adding while UtilInt.NumLeer judges the device number as empty and moves focus to
        ' the device grid instead.
        If (UtilInt.NumLeer(PDA_Nummer)) Then
            EvrovanMsgBox.Show("Bitte wählen Sie zuerst ein Mobiles Gerät auf der linken Seite des Bildschirms aus", _
                            CType(10000, Basis.Forms.EvrovanMsgBoxStyle))
            grdGeräte.Focus()
        Else
            ' The dialog is modal, so the ticked rows it leaves in AdrAuswahlStapel exist before
            ' they are written to the device.
            Dim FrmAdrAusw As New Warenkorb_Adressen_Auswahl(Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
            FrmAdrAusw.ShowDialog()
            UgsDatenInPDALinkSchreiben()
        End If
    End Sub

#Region "btnAnlegen"
    Private Sub btnAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnlegen.Click
        AdresseAnlegen()

    End Sub
#End Region

#Region "grdGeräte"
    ''' <summary>
    ''' Each row entered reloads the address grid from PDA_Nummer.
    ''' </summary>
    Private Sub grdGeräte_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdGeräte.RowEnter
        grdGeräteWerteLesen(e.RowIndex)
        grdPDA_AdressenSetzen()
    End Sub
#End Region


#Region "btnLöschen"
    Private Sub AdresseLöschen()
        Dim LK As New PDA_LINK(Me.PDA_Nummer)
        ' A result of 2 cancels, 6 removes the selected rows one at a time with
        ' LöscheKunden(False), and any other result removes all customers of the device with
        ' LöscheKunden(True).
        Dim Rück As Int32 = CInt(EvrovanMsgBox.Show("Möchten Sie nur die selektierten oder alle Kunden entfernen", _
                                                  CType(4, Basis.Forms.EvrovanMsgBoxStyle), _
                                                  "selektierte Kunden entfernen", _
                                                  "alle Kunden entfernen", _
                                                  "Kunden aus Übergabe entfernen"))
        If Rück = 2 Then
            Exit Sub
        ElseIf Rück = 6 Then
            For Each row As DataGridViewRow In grdPDA_Adressen.SelectedRows
                m_intKey = CLng(row.Cells("intKey").Value)
                LK.intKey = CInt(m_intKey)
                LK.LöscheKunden(False)
            Next
        Else
            LK.LöscheKunden(True)
        End If
        grdPDA_AdressenSetzen()
    End Sub
    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        AdresseLöschen()
    End Sub
#End Region

    Protected Sub popUp_Adressen_Kopieren_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only stores the source; nothing is copied until Einfügen.
        m_KopierenVonGerät = PDA_Nummer
    End Sub


    Protected Sub popUp_Adressen_Einfügen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Rück As EvrovanMsgBoxResult
        Rück = EvrovanMsgBox.Show("Möchten Sie alle Adressen von Gerät:" + m_KopierenVonGerät.ToString + " kopieren", _
                                        CType(104, Basis.Forms.EvrovanMsgBoxStyle), _
                                        "Adressen kopieren", _
                                        "Abbrechen", _
                                        "Adressen von Geräten kopieren")
        ' On 6, the stored device's addresses are copied into the current device, and the source
        ' is reset to 0 so Einfügen is disabled again.
        If Rück = 6 Then
            Dim LK As New PDA_LINK(Me.PDA_Nummer)
            LK.KopiereAdressen(m_KopierenVonGerät)
            m_KopierenVonGerät = Nothing
            grdPDA_AdressenSetzen()
        End If
    End Sub

    Private Sub grdGeräte_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdGeräte.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim PU As PopUp
            Dim GeräteZeile As Int32
            ' HitTest gives RowIndex -1 for clicks outside a data row, such as on headers or empty
            ' space, and then no menu is shown.
            Dim Hit As DataGridView.HitTestInfo = Me.grdGeräte.HitTest(e.X, e.Y)
            GeräteZeile = Hit.RowIndex
            If Not GeräteZeile < 0 Then
                grdGeräteWerteLesen(GeräteZeile)
                PU = New PopUp(Me)
                PU.AddItem("Kopieren", AddressOf popUp_Adressen_Kopieren_Click)
                ' The third argument enables Einfügen only while a copy source other than 0 is
                ' stored.
                PU.AddItem("Einfügen", AddressOf popUp_Adressen_Einfügen_Click, m_KopierenVonGerät <> Nothing)
                PU.Show()
            End If
        End If
    End Sub

#Region "grdPDA_Adressen"

#Region "MouseDown"
    ''' <summary>
    ''' Forwards to the basket form passed to the constructor.
    ''' </summary>
    Private Sub Senden()
        m_Warenkorb.DatenSenden()

    End Sub
    Private Sub grdPDA_Adressen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdPDA_Adressen.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim PU As PopUp
            Dim AdrZeile As Int32
            Dim Hit As DataGridView.HitTestInfo = Me.grdPDA_Adressen.HitTest(e.X, e.Y)
            AdrZeile = Hit.RowIndex
            ' The menu appears only on a data row, but its actions use the selection and device,
            ' not the clicked row.
            If Not AdrZeile < 0 Then
                PU = New PopUp(Me)
                PU.AddItem("Anlegen", AddressOf AdresseAnlegen)
                PU.AddItem("Löschen", AddressOf AdresseLöschen)
                PU.AddItem("Senden", AddressOf Senden)
                PU.Show()
            End If
        End If
    End Sub
#End Region

#End Region

End Class
