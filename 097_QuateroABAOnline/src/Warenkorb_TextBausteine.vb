' Windows form that lists the text blocks assigned to one mobile device, as rows of
' Textbausteine_Mobile_View filtered by PDA_Nummer, and lets the user add, delete, copy between
' devices and send them. After an add, a delete or a confirmed paste, and on entering a row of the
' device grid, the code calls grdPDA_TextbausteineSetzen, which re-queries the view and rebinds
' the grid, so the display is rebuilt from the database rather than edited in place. The current
' device number lives in PDA_Nummer, which Init sets to -1. m_KopierenVonGerät carries a copy
' source from one device-grid context menu action to the next. Sending is handed to the Warenkorb
' form given to the constructor.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.RegieDaten

Public Class Warenkorb_TextBausteine
    '#######################################################################################################
#Region "Deklarationen"
    ''' <summary>
    ''' Value of col_Nummer for the text block last read from the grid; BausteinLöschen also hands
    ''' it to PDA_LINK as the key of the row to delete.
    ''' </summary>
    Dim m_intKey As Long
    Dim m_AdrGruppe As String

    Private m_PDA_Nummer As Integer
    Private SqlReTextBausteine As Basis.Datenbank.SqlConnectResult
    ''' <summary>
    ''' Device number stored by the "Kopieren" menu action; 0 means no copy source is pending.
    ''' </summary>
    Private m_KopierenVonGerät As Integer = 0
    ''' <summary>
    ''' Assigned only by the constructor that takes a Warenkorb; Senden calls through it.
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

#End Region
    '#######################################################################################################

    '#######################################################################################################
#Region "Init"
    '''<summary>
    '''Initialisieren
    '''</summary>
    Private Sub Init()
        EvrovanMsgBox.Show("Bitte wählen Sie die Textbausteine aus, welche Sie übertragen möchten.", EvrovanMsgBoxStyle.PictureInformation, "Heinweis zur Textezusammenstellung", "", "Textbausteine_Mobile_Finden", "SuchenHinweis")
        splitGeräteContainer.Panel1Collapsed = True
        ' Start with no device chosen, so the first load queries PDA_Nummer=-1.
        m_PDA_Nummer = -1
        grdPDA_TextbausteineSetzen()
    End Sub
#End Region
    '#######################################################################################################

    '#######################################################################################################
#Region "Konstruktor / Destruktor"
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Init()
    End Sub
    Public Sub New(ByVal frmWarenkorb As Warenkorb)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Init()
        ' Set after Init, so Init itself must not use m_Warenkorb.
        m_Warenkorb = frmWarenkorb
    End Sub


#End Region
    '#######################################################################################################

    '#######################################################################################################
#Region "DropDown-Controls besetzen"

    ''' <summary>
    ''' Monteur-drowndown-Control besetzen
    ''' </summary>
    Private Sub drpMonteurBesetzen()
        Dim CtrlBesetz As New ControlsBesetzen
        ' Fills the MonteurNummer combo column of the device grid through the shared
        ' ControlsBesetzen helper.
        CtrlBesetz.grdCmbxMonteurBesetzen(CType(grdGeräte.Columns("MonteurNummer"), DataGridViewComboBoxColumn), grdGeräte)
    End Sub

#End Region
    '#######################################################################################################

    '#######################################################################################################
#Region "Grid-Funktionen"

    ''' <summary>
    ''' PDA-Textbausteine Werte lesen
    ''' </summary>
    Private Sub grdPDABausteine_WerteLesen()
        ' When no row is selected, m_intKey keeps its previous value.
        If grdPDA_Textbausteine.SelectedRows.Count > 0 Then
            m_intKey = grdPDA_Textbausteine.SelectedRows(0).Cells("col_Nummer").Value
        End If
    End Sub

    Private Sub grdGeräteWerteLesen(ByVal Zeile As Integer)

    End Sub

    ''' <summary>
    ''' grdGeräte füllen
    ''' </summary>
    Private Sub grdGeräteSetzen()
        ' Only the designer-defined columns are shown, not one per query column.
        grdGeräte.AutoGenerateColumns = False
        ' The combo column gets its items before the data is bound, so the bound MonteurNummer
        ' values can be matched.
        drpMonteurBesetzen()
        grdGeräte.DataSource = RegieDaten.RegieAuftrag.SqlConnector.GetData("SELECT * FROM MobileGeräte Order By Nummer")

        If (grdGeräte.Rows.Count > 0) Then
            grdGeräte.Rows(0).Selected = True
            grdGeräteWerteLesen(0)
        End If

        grdGeräte.ReadOnly = True
    End Sub

    ''' <summary>
    ''' grdPDA_Textbausteine füllen
    ''' </summary>
    Private Sub grdPDA_TextbausteineSetzen()
        grdPDA_Textbausteine.AutoGenerateColumns = False
        ' Each reload replaces the stored SqlConnectResult with a new edit query for the current
        ' PDA_Nummer.
        SqlReTextBausteine = RegieDaten.RegieAuftrag.SqlConnector.GetDataEdit("SELECT * FROM Textbausteine_Mobile_View WHERE PDA_Nummer=" & PDA_Nummer)
        BSTextbausteine.DataSource = SqlReTextBausteine.DataTable
        ' Navigator and binding source share the same DataTable that the grid below is bound to.
        bNavTextbausteine.BindingSource = BSTextbausteine
        grdPDA_Textbausteine.DataSource = BSTextbausteine.DataSource
    End Sub

#End Region
    '#######################################################################################################

    '#######################################################################################################
#Region "Textbaustein anlegen"

    Private Sub BausteinAnlegen()
        ' When UtilInt.NumLeer reports the device number as empty, the user is sent back to the
        ' device grid instead of opening the dialog.
        If UtilInt.NumLeer(PDA_Nummer) Then
            EvrovanMsgBox.Show("Bitte wählen Sie zuerst ein Mobiles Gerät auf der linken Seite des Bildschirms aus", EvrovanMsgBoxStyle.PictureExclamation)
            grdGeräte.Focus()
        Else
            Dim dlgPDA_Textbausteine As New Warenkorb_Textbausteine_Auswahl(PDA_Nummer)
            dlgPDA_Textbausteine.ShowDialog()
            ' Runs after the modal dialog closes, so blocks added there show up in the grid.
            grdPDA_TextbausteineSetzen()
        End If
    End Sub

    Private Sub btnAnlegen_Click(sender As Object, e As EventArgs) Handles btnAnlegen.Click
        BausteinAnlegen()
    End Sub
#End Region
    '#######################################################################################################

    '#######################################################################################################
#Region "Textbaustein löschen"

    Private Sub grdGeräte_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdGeräte.RowEnter
        ' Entering a device row reloads the text blocks for the current PDA_Nummer.
        grdGeräteWerteLesen(e.RowIndex)
        grdPDA_TextbausteineSetzen()
    End Sub

    Private Sub BausteinLöschen()
        Dim PDA As New PDA_LINK(PDA_Nummer)
        Dim Result As Integer

        'Was soll gelöscht werden?
        Result = EvrovanMsgBox.Show("Möchten Sie nur die selektierten oder alle Textbausteine entfernen", EvrovanMsgBoxStyle.ButtonYesNo, _
                                 "selektierten Baustein entfernen", "alle Bausteine entfernen", _
                                  "Textbaustein aus Übergabe entfernen")
        ' Cancel leaves everything unchanged and skips the reload.
        If Result = MsgBoxResult.Cancel Then Exit Sub

        If Result = MsgBoxResult.Yes Then
            'selektierte Textbausteine löschen
            For Each row As DataGridViewRow In grdPDA_Textbausteine.SelectedRows
                m_intKey = row.Cells("col_Nummer").Value
                PDA.intKey = m_intKey
                PDA.LöscheTextBausteine(False)
            Next
        Else
            'Alle Textbausteine löschen
            PDA.LöscheTextBausteine(True)
        End If

        grdPDA_TextbausteineSetzen()
    End Sub

    Private Sub btnLöschen_Click(sender As Object, e As EventArgs) Handles btnLöschen.Click
        BausteinLöschen()
    End Sub

#End Region
    '#######################################################################################################

#Region "PopUp Textbausteine von Geräten kopieren"

    Protected Sub popUp_Bausteine_Kopieren_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Example: right-clicking while device 3 is current stores 3 here, which turns the
        ' Einfügen entry's condition (m_KopierenVonGerät <> 0) true on the next menu.
        m_KopierenVonGerät = PDA_Nummer
    End Sub

   ''' <summary>
   ''' Textbausteine aus anderen Geräten kopieren
   ''' </summary>
    Protected Sub popUp_Bausteine_Einfügen_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The copy runs only on EvrovanYes; any other answer keeps the stored source for a later
        ' paste.
        If EvrovanMsgBox.Show("Möchten Sie alle Textbausteine von Gerät:" + m_KopierenVonGerät.ToString + " kopieren",
                           EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.ButtonYesNo, "Bausteine kopieren", "Abbrechen",
                           "Bausteine von Geräten kopieren") = EvrovanMsgBoxResult.EvrovanYes Then

            Dim pda As New PDA_LINK(PDA_Nummer)
            pda.KopiereTextbausteine(m_KopierenVonGerät)
            ' Resetting to 0 clears the pending source, so Einfügen's condition is false again
            ' until the next Kopieren.
            m_KopierenVonGerät = 0
            grdPDA_TextbausteineSetzen()
        End If
    End Sub


    Private Sub grdGeräte_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdGeräte.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' HitTest gives a RowIndex below 0 for headers or empty space, and no menu opens
            ' there.
            Dim RowIndex As Integer = grdGeräte.HitTest(e.X, e.Y).RowIndex
            If RowIndex >= 0 Then
                grdGeräteWerteLesen(RowIndex)

                Dim PopUp As New PopUp(Me)
                PopUp.AddItem("Kopieren", AddressOf popUp_Bausteine_Kopieren_Click)
                ' The third argument passes whether a copy source is pending.
                PopUp.AddItem("Einfügen", AddressOf popUp_Bausteine_Einfügen_Click, m_KopierenVonGerät <> 0)

                PopUp.Show()
            End If
        End If
    End Sub

#End Region

#Region "Senden"
    Private Sub Senden()
        ' Delegates sending to the owning Warenkorb form.
        m_Warenkorb.DatenSenden()
    End Sub

#End Region

    '#######################################################################################################

#Region "PopUp Textbausteine"
    Private Sub grdPDA_Textbausteine_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdPDA_Textbausteine.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim RowIndex As Integer = grdPDA_Textbausteine.HitTest(e.X, e.Y).RowIndex
            If RowIndex >= 0 Then
                Dim PopUp As New PopUp(Me)
                ' Each entry wraps the same method the buttons call, so menu and buttons behave
                ' alike.
                PopUp.AddItem("Anlegen", (Sub() BausteinAnlegen()))
                PopUp.AddItem("Löschen", (Sub() BausteinLöschen()))
                PopUp.AddItem("Senden", (Sub() Senden()))

                PopUp.Show()
            End If
        End If
    End Sub

#End Region

End Class
