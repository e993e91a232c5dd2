' Shows one address in a detail form. ShowAdresse copies the given address's fields into the
' controls, then fills twelve user-defined selection slots from two database queries. The address
' and tree provider kept in properties are used by every later action. The display button and the
' right-click menu both go through them, and these actions do nothing while a needed one is
' Nothing.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen

Public Class KDDetailAdresse
    Inherits Basis.Forms.EvrovanForm
    Implements IKDDetailForm

#Region "Properties"
    ''' <summary>
    ''' Set by ShowAdresse; the query methods and the menu actions read it, so it must be assigned
    ''' before they run.
    ''' </summary>
    Public Property Adresse() As KDBaumAdresse
    Public Property MainForm() As Allgemein.IBaumMainForm Implements IKDDetailForm.MainForm
    Public Property KDBaum() As KDBaumProvider Implements IKDDetailForm.KDBaum

    Private _CurrentAnzeigeAdressForm As Object

#End Region


#Region "New"
    ''' <summary>
    ''' Designer constructor: with Nothing for both arguments the help context stays unset, and
    ''' without a tree provider the right-click menu and the display button do nothing.
    ''' </summary>
    Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Sub New(ByVal nMainForm As Allgemein.IBaumMainForm, ByVal nKDBaum As KDBaumProvider)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainForm = nMainForm
        ' Guarded because the parameterless constructor passes Nothing here.
        If MainForm IsNot Nothing Then
            MainForm.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.KundendienstAdresse
        End If

        KDBaum = nKDBaum

        ' Routes mouse-down on the form to Form_MouseDown, which builds the right-click menu.
        EvrovanFormMouseDownEnabled = True
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

    End Sub

#End Region


    ''' <summary>
    ''' Rebuilds each font with only the style changed to bold, keeping family, size, unit and
    ''' character set, so number, subgroup and search name stand out.
    ''' </summary>
    Private Sub KDDetailAdresse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        txtNummer.Font = New Font(txtNummer.Font.FontFamily, txtNummer.Font.Size, FontStyle.Bold, txtNummer.Font.Unit, txtNummer.Font.GdiCharSet, txtNummer.Font.GdiVerticalFont)
        txtUntergruppe.Font = New Font(txtUntergruppe.Font.FontFamily, txtUntergruppe.Font.Size, FontStyle.Bold, txtUntergruppe.Font.Unit, txtUntergruppe.Font.GdiCharSet, txtUntergruppe.Font.GdiVerticalFont)
        txtSuchname.Font = New Font(txtSuchname.Font.FontFamily, txtSuchname.Font.Size, FontStyle.Bold, txtSuchname.Font.Unit, txtSuchname.Font.GdiCharSet, txtSuchname.Font.GdiVerticalFont)
    End Sub

#Region "Eigenschaften"
    Public Sub ShowAdresse(ByVal nAdr As KDBaumAdresse)

        ' A Nothing address is ignored and the previous one stays on screen.
        If nAdr Is Nothing Then Exit Sub

        Adresse = nAdr

        ' Without a tree provider the header keeps whatever image it already had.
        If KDBaum IsNot Nothing Then
            If KDBaum.IsParkhaus Then
                KdHeaderLabel1.Image = My.Resources.Parkhaus
            Else
                KdHeaderLabel1.Image = My.Resources.Haus_32
            End If
        End If

        txtNummer.Text = NZ(nAdr.Nummer)
        txtUntergruppe.Text = NZ(nAdr.UnterGruppeText)
        txtSuchname.Text = NZ(nAdr.SuchName)
        picBoxBonität.Bonität = nAdr.Bonität

        txtAnrede.Text = NZ(nAdr.Anrede)
        txtName1.Text = NZ(nAdr.Name1)
        txtName2.Text = NZ(nAdr.Name2)
        txtName3.Text = NZ(nAdr.Name3)
        txtZuHänden.Text = NZ(nAdr.zuHänden)
        txtStrasse.Text = NZ(nAdr.Strasse)

        ' A blank country falls back to "D", so an address with no Land, PLZ 12345 and Ort Berlin
        ' reads "D - 12345 Berlin".
        txtPLZOrt.Text = IIf(IsStringLeer(NZ(nAdr.Land)), "D", NZ(nAdr.Land)) & " - " & NZ(nAdr.PLZ) & " " & NZ(nAdr.Ort)

        chkMarkiert.Checked = nAdr.Markiert

        txtTelefon.Text = NZ(nAdr.Telefon)
        txtFax.Text = NZ(nAdr.Fax)
        txtMobil.Text = NZ(nAdr.Handy)
        txtEMail.Text = NZ(nAdr.eMail)

        ' Clearing comes first so captions and values from a previously shown address, possibly of
        ' another subgroup, do not survive into slots the new address leaves empty.
        SelektionsFelderLeeren()
        LoadSelektionBeschriftungsFelder()
        LoadSelektionsFelder()

        txtInterneBemerkung.Text = NZ(nAdr.InterneBemerkung)
        txtExterneBemerkung.Text = NZ(nAdr.ExterneBemerkung)
    End Sub
#End Region

#Region "PopUp"

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The menu is built only on a right click with a tree provider present; the provider
        ' receives it through CreatePopUpMenue.
        If e.Button = Windows.Forms.MouseButtons.Right AndAlso KDBaum IsNot Nothing Then
            Dim popUpMenue As New PopUp(Me)
            popUpMenue.AddItem("Adresse anzeigen", "Adressen", AddressOf popUp_AdresseAnzeigen_Click)
            popUpMenue.AddItem("Karte anzeigen", AddressOf popUp_MAPS_anzeigen_Click)
            popUpMenue.AddItem("Route anzeigen", AddressOf popUp_Route_anzeigen_Click)

            KDBaum.CreatePopUpMenue(popUpMenue)
        End If
    End Sub
#End Region

#Region "Laden der Daten"
    ''' <summary>
    ''' Captions come from AdressenUserdefBezeichnung for the address's subgroup. Each row's Nummer
    ''' picks the label named lblUserdef plus that number inside grpSelektion, so Nummer 3 fills
    ''' lblUserdef3. A number with no matching label is skipped, and slots with no row keep the
    ''' blank text set by SelektionsFelderLeeren.
    ''' </summary>
    Private Sub LoadSelektionBeschriftungsFelder()

        If Adresse Is Nothing Then Exit Sub

        Dim ds As DataTable = Allgemein.KDConnect.SqlConnector.GetData("SELECT Nummer, Bezeichnung FROM AdressenUserdefBezeichnung " &
                                                                " WHERE Gruppe=" & Adresse.UnterGruppe)

        For Each dr As DataRow In ds.Rows
            Dim UDNummer As Integer = UtilInt.NZ(dr.Item("Nummer"))
            Dim lblUD As Label = TryCast(grpSelektion.Controls("lblUserdef" & UDNummer), Label)
            If lblUD IsNot Nothing Then lblUD.Text = NZ(dr.Item("Bezeichnung"))
        Next


    End Sub

    Private Sub SelektionsFelderLeeren()
        lblUserdef1.Text = ""
        lblUserdef2.Text = ""
        lblUserdef3.Text = ""
        lblUserdef4.Text = ""
        lblUserdef5.Text = ""
        lblUserdef6.Text = ""
        lblUserdef7.Text = ""
        lblUserdef8.Text = ""
        lblUserdef9.Text = ""
        lblUserdef10.Text = ""
        lblUserdef11.Text = ""
        lblUserdef12.Text = ""
        txtUserdef1.Text = ""
        txtUserdef2.Text = ""
        txtUserdef3.Text = ""
        txtUserdef4.Text = ""
        txtUserdef5.Text = ""
        txtUserdef6.Text = ""
        txtUserdef7.Text = ""
        txtUserdef8.Text = ""
        txtUserdef9.Text = ""
        txtUserdef10.Text = ""
        txtUserdef11.Text = ""
        txtUserdef12.Text = ""
    End Sub

    ''' <summary>
    ''' Values are keyed by the address's Nummer and Gruppe, not by UnterGruppe as the captions are.
    ''' Only the first returned row is used, and with no row the boxes stay blank. Adresse must
    ''' already be set, which ShowAdresse does before calling this.
    ''' </summary>
    Private Sub LoadSelektionsFelder()
        Dim ds As DataTable = Allgemein.KDConnect.SqlConnector.GetData("SELECT * FROM AdressenUserdef" &
                                                                " WHERE AdrNummer=" & Adresse.Nummer & " AND AdrGruppe=" & Adresse.Gruppe)
        If ds IsNot Nothing AndAlso ds.Rows.Count > 0 Then
            txtUserdef1.Text = NZ(ds.Rows(0).Item("Userdef1"))
            txtUserdef2.Text = NZ(ds.Rows(0).Item("Userdef2"))
            txtUserdef3.Text = NZ(ds.Rows(0).Item("Userdef3"))
            txtUserdef4.Text = NZ(ds.Rows(0).Item("Userdef4"))
            txtUserdef5.Text = NZ(ds.Rows(0).Item("Userdef5"))
            txtUserdef6.Text = NZ(ds.Rows(0).Item("Userdef6"))
            txtUserdef7.Text = NZ(ds.Rows(0).Item("Userdef7"))
            txtUserdef8.Text = NZ(ds.Rows(0).Item("Userdef8"))
            txtUserdef9.Text = NZ(ds.Rows(0).Item("Userdef9"))
            txtUserdef10.Text = NZ(ds.Rows(0).Item("Userdef10"))
            txtUserdef11.Text = NZ(ds.Rows(0).Item("Userdef11"))
            txtUserdef12.Text = NZ(ds.Rows(0).Item("Userdef12"))
        End If
    End Sub


#End Region

    Private Sub btnAdresseAnzeigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdresseAnzeigen.Click
        AdresseAnzeigen()
    End Sub
    ''' <summary>
    ''' Shared by the button and the menu item: it hands the current address to the tree provider
    ''' and does nothing if either is missing.
    ''' </summary>
    Private Sub AdresseAnzeigen()
        If KDBaum Is Nothing OrElse Adresse Is Nothing Then Exit Sub
        KDBaum.AdresseAnzeigen(Adresse)

    End Sub

    Public Sub Speichern() Implements IKDDetailForm.Speichern

    End Sub

#Region "Eventhandler"

    Protected Sub popUp_AdresseAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AdresseAnzeigen()
    End Sub

    ''' <summary>
    ''' Opening the map or the route is left to the address object itself; with no address shown,
    ''' both menu items do nothing.
    ''' </summary>
    Protected Sub popUp_MAPS_anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Adresse Is Nothing Then Exit Sub
        Adresse.KarteAnzeigen()
    End Sub

    Protected Sub popUp_Route_anzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Adresse Is Nothing Then Exit Sub
        Adresse.RouteAnzeigen()
    End Sub

#End Region

End Class
