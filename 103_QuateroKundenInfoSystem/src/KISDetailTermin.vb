' Shows the details of one appointment in the customer info system. Callers create the form with
' the main form and the tree provider, then call ShowTermin. ShowTermin reloads the appointment
' and fills the text fields, checkboxes, resource grid and description. A right click, when a tree
' provider is set, builds a context menu through that provider. The button and that menu entry
' both open the appointment through its own ShowTermin, which needs an appointment already shown
' here.
Imports Quatero.Basis.FormsCore
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.KundenInfoSystem.Allgemein

''' <summary>
''' Zeigt die Informationen zu einem Termin an.
''' </summary>
Public Class KISDetailTermin
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKISDetailForm

    Public Property Termin As KISTermin

    Public Property MainForm As IBaumKISMainForm



    Public Property KISBaum As KISBaumProvider
#Region "Konstruktoren"

    ''' <summary>
    ''' parameterloser Konstruktor
    ''' </summary>
    Public Sub New()
        ' Passes Nothing for both arguments, so the context menu and TerminAnzeigen stay inactive
        ' until KISBaum is assigned.
        Me.New(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Konstruktor zum Laden der Termindetailansicht
    ''' </summary>
    ''' <param name="MainForm">das KIS HauptForm</param>
    Public Sub New(ByVal MainForm As IBaumKISMainForm, KISBaum As KISBaumProvider)

        Me.InitializeComponent()
        Me.MainForm = MainForm
        ' The help context is only switched when a main form was passed in.
        If Me.MainForm IsNot Nothing Then Me.MainForm.EvrovanFormHilfeKontext = EvrovanHilfeKontextIDs.KIS

        Me.KISBaum = KISBaum
        Me.EvrovanFormMouseDownEnabled = True
        ' Right clicks reach Form_MouseDown through the base form's mouse-down option, not through
        ' a Handles clause.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

    End Sub
#End Region

    ''' <summary>
    ''' Zeigt den Termin an
    ''' </summary>
    Public Sub ShowTermin(ByVal Termin As KISTermin)

        ' A missing appointment or an LfdNr of zero or below leaves the form and the stored Termin
        ' untouched.
        If Termin Is Nothing OrElse Termin.LfdNr <= 0 Then Exit Sub


        'KISTermin setzen
        Me.Termin = Termin

        ' The header uses the start date as passed in, before TerminNachlesen reloads the data.
        Me.KisHeaderLabel1.Text = "          Termin vom " + Termin.Anfang.ToShortDateString()

        'Daten nachlesen
        Me.Termin.TerminNachlesen()


        ' Daten anzeigen
        Me.txtTerminart.Text = Me.Termin.GetTerminartBezeichnung()

        ' Without an inner appointment these fields keep whatever a previous call wrote into them.
        If Not Termin.Termin Is Nothing Then
            Me.txtVorgang.Text = Me.Termin.Termin.VorgangNr
            Me.txtProjekt.Text = Me.Termin.Termin.ProjektNr
            Me.txtSachbearbeiter.Text = Me.Termin.Termin.Sachbearbeiter

            Me.txtErinnerung.Text = Me.Termin.GetErinnerungText()
            Me.txtErinnerungFür.Text = Me.Termin.GetErinnerungFürBenutzerName()

            Me.txtBeginn.Text = String.Format("{0}  {1}", _
                                              Termin.Termin.Anfang.ToShortDateString(), _
                                              Termin.Termin.Anfang.ToShortTimeString())
            Me.txtEnde.Text = String.Format("{0}  {1}", _
                                              Termin.Termin.Ende.ToShortDateString(), _
                                              Termin.Termin.Ende.ToShortTimeString())

            Me.txtDauer.Text = Termin.Termin.GetDauer()

            Me.chkGanztägig.Checked = Termin.Termin.IsGanztägig()
            ' Only a positive SerienId counts as a series. For example, SerienId 7 disables the
            ' single-appointment fields, while 0 or -1 enables them.
            If Not Termin.Termin.SerienId <= 0 Then
                'Bei einem Serientermin sind alle Felder der Einzel-Termin Ansicht deaktiviert
                FelderEnabledSetzen("ZeitraumEinzelFelder", False)
                Me.chkSerientermin.Checked = True
            Else
                FelderEnabledSetzen("ZeitraumEinzelFelder", True)
                Me.chkSerientermin.Checked = False
            End If
        End If

        'Liste mit Arbeitsmittel/Mitarbeitern anzeigen
        Dim Table As New DataTable
        Table.Columns.Add("Bezeichnung", GetType(String))
        Table.Columns.Add("Typ", GetType(String))
        ' The personnel number is typed Integer so that it can hold DBNull for resources without
        ' one.
        Table.Columns.Add("PersonalNr", GetType(Integer))

        Dim listObjekte As List(Of tpObjekt) = Me.Termin.Termin.GetObjekte()

        For Each Objekt As tpObjekt In listObjekte
            Dim tabRow As DataRow = Table.NewRow()

            tabRow.Item("Bezeichnung") = Objekt.Bezeichnung
            tabRow.Item("Typ") = Objekt.TypBezeichnung
            ' An AngestelltenNr of 0 becomes DBNull, so the grid shows an empty cell for that
            ' resource.
            tabRow.Item("PersonalNr") = IIf(Objekt.AngestelltenNr = 0, DBNull.Value, Objekt.AngestelltenNr)

            Table.Rows.Add(tabRow)
        Next
        ' Clearing the source first makes the grid drop the old binding before it binds the newly
        ' built table.
        Me.grdArbeitsmittel.DataSource = Nothing
        Me.grdArbeitsmittel.DataSource = Table

        'Beschreibung anzeigen
        Me.txtBeschreibung.Text = Termin.Beschreibung

    End Sub

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso Not Me.KISBaum Is Nothing Then

            'Kontextmenü zum Termin anzeigen

            Dim pop As New PopUp(Me)
            pop.AddItem("Termin anzeigen", "Terminplaner", AddressOf popUp_TerminAnzeigen_Click)
            Me.KISBaum.CreatePopUpMenue(pop)
        End If
    End Sub

    Private Sub btnTerminAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTerminAnzeigen.Click
        Me.TerminAnzeigen()
    End Sub

    Private Sub TerminAnzeigen()
        If Not Me.KISBaum Is Nothing AndAlso Not Me.Termin Is Nothing Then
            ' The wait cursor stays on while the appointment's own ShowTermin opens it.
            Me.Cursor = Windows.Forms.Cursors.WaitCursor
            Termin.ShowTermin()
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Registered as the handler for the "Termin anzeigen" entry that Form_MouseDown adds to the
    ''' context menu.
    ''' </summary>
    Protected Sub popUp_TerminAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.TerminAnzeigen()
    End Sub

End Class
