' Shows and edits the supplier-specific details of an address inside the main address form. The
' constructor stores the address and the main form, and on load the lookup lists are filled before
' the address is displayed. Most combo boxes get small in-memory ID/label tables, and cmb_BAG gets
' rows from a table adapter. The Reload methods bind supplier, group and department lists to
' columns of the main form's bsAdr binding source.
Imports BelleTra.Adressen.Allgemein
Imports BelleTra.Adressen.Allgemein.Controls
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports Belletra.Basis.Forms.Plugin

Imports belleTra.Basis.AdressEnums

Partial Public Class AdrDetailsLieferant
    Inherits EvrovanForm
    Implements IAdrDetailForm

    ''' <summary>
    ''' Holds the BAG rows shown in cmb_BAG. LoadFormular replaces it with a freshly fetched table
    ''' and puts a blank row first.
    ''' </summary>
    Dim dt_IBU As New Belletra.Basis.tblAdressenBAG.AdressenBAGDataTable
    Public Sub New(nAdresse As Adresse, nMainForm As AdrMain)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        ' btnPrev, btnNext and check_isBarsortiment are added to the base form's
        ' ControlsDoNotEnabledSetzen list.
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnPrev)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnNext)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.check_isBarsortiment)

        Me.EvrovanFormMouseDownEnabled = True
        Me.EvrovanFormMouseDownOption.TriggerTreeView = True
        Me.BackColor = Color.Transparent
        m_Adresse = nAdresse
        m_MainForm = nMainForm
    End Sub

    ''' <summary>
    ''' The lists are filled before ShowAdresse runs, so selected values applied during display can
    ''' find matching items.
    ''' </summary>
    Private Sub AdrDetailsLieferant_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormular()
        ShowAdresse()
    End Sub

    Private Sub ShowAdresse()
        ShowAdresse(m_Adresse)
    End Sub

    Public Property Adresse As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel

    End Sub

    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain

    End Sub

    ''' <summary>
    ''' The ID column is typed Integer, so the string arguments are converted: "4" is stored as 4.
    ''' There is no ID 3 in this list.
    ''' </summary>
    Private Function getLieferantTypDataSource() As DataTable
        Dim n As New DataTable

        n.Clear()
        n.Columns.Add("ID", GetType(Integer))
        n.Columns.Add("Bezeichnung", GetType(String))
        n.Rows.Add("0", "Standard")
        n.Rows.Add("1", "Auslieferung")
        n.Rows.Add("2", "Verlagszusammenschluss")
        n.Rows.Add("4", "Vertreter")
        Return n
    End Function

    ''' <summary>
    ''' Each call builds a new table so the four routing combos do not share one list. In WinForms,
    ''' combos bound to the same DataTable share a position and would change selection together.
    ''' Here Vertreter is 2, while the supplier type list uses 4.
    ''' </summary>
    Private Function getZuordnungTypDataSource() As DataTable
        Dim n As New DataTable

        n.Clear()
        n.Columns.Add("ID", GetType(Integer))
        n.Columns.Add("Bezeichnung", GetType(String))
        n.Rows.Add("0", "Standard")
        n.Rows.Add("1", "Auslieferung")
        n.Rows.Add("2", "Vertreter")
        Return n
    End Function
    Private Function getBarsortimentProfilDataSource() As DataTable
        Dim n As New DataTable

        n.Clear()
        n.Columns.Add("ID", GetType(Integer))
        n.Columns.Add("Profilname", GetType(String))

        ' Each enum member becomes one row, with its integer value as the ID. Underscores are
        ' shown as spaces, so a member A_B appears as "A B".
        For Each m In [Enum].GetValues(GetType(eBarsortimentProfil))
            n.Rows.Add(CInt(m), m.ToString.Replace("_", " "))
        Next
        Return n
    End Function
    Private Sub LoadFormular()

        dt_IBU.Clear()
        Dim x As New Belletra.Basis.tblAdressenBAGTableAdapters.AdressenBAGTableAdapter
        ' The table created at declaration is discarded here, and the adapter's result becomes the
        ' data source.
        dt_IBU = x.GetData

        Dim neuerBagEintrag As Belletra.Basis.tblAdressenBAG.AdressenBAGRow = dt_IBU.NewAdressenBAGRow

        neuerBagEintrag.Bezeichnung = ""
        neuerBagEintrag.Nummer = 0
        neuerBagEintrag.Kuerzel = ""
        neuerBagEintrag.Adressatentyp = ""
        ' A blank row with Nummer 0 is placed at index 0, so the combo can show no BAG and a
        ' stored value of 0 matches it.
        dt_IBU.Rows.InsertAt(neuerBagEintrag, 0)
        x = Nothing

        cmb_BAG.DisplayMember = "Bezeichnung"
        cmb_BAG.ValueMember = "Nummer"
        cmb_BAG.DataSource = dt_IBU

        cmbLieferantTyp.ValueMember = "ID"
        cmbLieferantTyp.DisplayMember = "Bezeichnung"
        cmbLieferantTyp.DataSource = getLieferantTypDataSource()


        cmbBestellungAn.ValueMember = "ID"
        cmbBestellungAn.DisplayMember = "Bezeichnung"
        cmbBestellungAn.DataSource = getZuordnungTypDataSource()

        cmbRemissionAn.ValueMember = "ID"
        cmbRemissionAn.DisplayMember = "Bezeichnung"
        cmbRemissionAn.DataSource = getZuordnungTypDataSource()

        cmbReklamationAn.ValueMember = "ID"
        cmbReklamationAn.DisplayMember = "Bezeichnung"
        cmbReklamationAn.DataSource = getZuordnungTypDataSource()

        cmbAbbestellungAn.ValueMember = "ID"
        cmbAbbestellungAn.DisplayMember = "Bezeichnung"
        cmbAbbestellungAn.DataSource = getZuordnungTypDataSource()

        cmbBarsortimentProfil.ValueMember = "ID"
        cmbBarsortimentProfil.DisplayMember = "Profilname"
        cmbBarsortimentProfil.DataSource = getBarsortimentProfilDataSource()

    End Sub
    Private Sub ReloadAuslieferungDataSource()
        ' The old binding is removed before the data source is cleared, so emptying the list
        ' cannot write a value back to bsAdr.
        cmbAuslieferung.DataBindings.Clear()
        cmbAuslieferung.DataSource = Nothing
        cmbAuslieferung.ValueMember = "Nummer"
        cmbAuslieferung.DisplayMember = "Suchname"
        ' The UNION adds a row with Nummer 0 shown as "<undefiniert>", so an AuslieferungID of 0
        ' still matches an item.
        cmbAuslieferung.DataSource = AdrConnect.SqlConnector.GetData("SELECT  0 as Nummer, '<undefiniert>' as Suchname UNION SELECT Nummer, Suchname FROM Adressen WHERE Gruppe=3 AND (TypID=" &
                                                    LieferantTyp.Auslieferung & " OR TypID=" & LieferantTyp.AuslieferungUndZusammenschluss & ") ORDER BY Suchname", False)
        ' The binding is added after the data source is set, so SelectedValue is resolved against
        ' the loaded rows.
        cmbAuslieferung.DataBindings.Add("SelectedValue", m_MainForm.bsAdr, "AuslieferungID")


    End Sub
    Private Sub ReloadZusammenschlussDataSource()
        cmbZusammenschluss.DataBindings.Clear()
        cmbZusammenschluss.DataSource = Nothing
        cmbZusammenschluss.ValueMember = "Nummer"
        cmbZusammenschluss.DisplayMember = "Suchname"
        ' Lists group-3 addresses typed as Verlagszusammenschluss or
        ' AuslieferungUndZusammenschluss, plus the 0 / "<undefiniert>" row.
        cmbZusammenschluss.DataSource = AdrConnect.SqlConnector.GetData("SELECT 0 as Nummer, '<undefiniert>' as Suchname UNION SELECT Nummer, Suchname FROM Adressen WHERE Gruppe=3 AND (TypID=" &
                                                    LieferantTyp.Verlagszusammenschluss & " OR TypID=" & LieferantTyp.AuslieferungUndZusammenschluss & ") ORDER BY Suchname", False)
        cmbZusammenschluss.DataBindings.Add("SelectedValue", m_MainForm.bsAdr, "ZusammenSchlussID")


    End Sub
    Private Sub ReloadAbteilungenDataSource()
        cmbAbteilung.DataBindings.Clear()
        cmbAbteilung.DataSource = Nothing
        cmbAbteilung.ValueMember = "AbteilungNr"
        cmbAbteilung.DisplayMember = "Bezeichnung"
        ' The UNION adds AbteilungNr 0 as "Standard" to the department rows, so a DefaultAbteilung
        ' of 0 matches an item.
        cmbAbteilung.DataSource = AdrConnect.SqlConnector.GetData("SELECT 0 as AbteilungNr, 'Standard' as Bezeichnung UNION SELECT AbteilungNr, Bezeichnung FROM Artikel_Abteilungen ORDER BY AbteilungNr ASC", False)

        cmbAbteilung.DataBindings.Add("SelectedValue", m_MainForm.bsAdr, "DefaultAbteilung")
    End Sub
End Class
