' A form for deleting stock articles, filtered by ranges of warehouse, HKZ, order number, article
' number, matchcode, main goods group, storage compartment and stock level. The constructor fills
' the combo boxes, then the Shown event lifts the loading guard. Opening the data preview tab
' turns the current control values into a WHERE fragment and shows the rows that
' Lager_Funktionen.LagerArtikelLöschen returns with False. After a confirmation, btnVorschau
' passes a freshly built fragment with True. Option Compare Text makes string "=" comparisons in
' this file, such as the tab name check, case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms.EvrovanMsgBox
Imports Quatero.Basis.Forms
Imports Quatero.Artikel
Imports Quatero.Artikel.Daten
Imports Quatero.Controls
Imports Quatero.DruckEngine

Public Class LagerArtikelLöschen
    Inherits Quatero.Basis.Forms.EvrovanForm
    ''' <summary>
    ''' Backing fields for the public range properties; the warehouse start is Integer while the
    ''' warehouse end is String, matching the types of their properties.
    ''' </summary>
    Private _VonLager As Integer
    Private _BisLager As String

    Private _VonHkz As String
    Private _BisHkz As String

    Private _VonBestellnr As String
    Private _BisBestellnr As String


    ''' <summary>
    ''' The setter stores the value and selects it in the matching combo, but the getter returns
    ''' only the last value set through the property, not a later user selection; EingrenzungBasteln
    ''' therefore reads the controls directly.
    ''' </summary>
    Public Property VonLager() As Integer
        Get
            Return _VonLager
        End Get
        Set(ByVal value As Integer)
            _VonLager = value
            cbx_VonLager.SelectedValue = value
        End Set
    End Property

    Public Property BisLager() As String
        Get
            Return _BisLager
        End Get
        Set(ByVal value As String)
            _BisLager = value
            cbx_BisLager.SelectedValue = value
        End Set
    End Property

    Public Property VonHkz() As String
        Get
            Return Me._VonHkz
        End Get
        Set(ByVal Value As String)
            Me._VonHkz = Value
            Me.cbx_VonHKZ.SelectedValue = Value
        End Set
    End Property

    Public Property BisHkz() As String
        Get
            Return Me._BisHkz
        End Get
        Set(ByVal Value As String)
            Me._BisHkz = Value
            Me.cbx_BisHKZ.SelectedValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes the text box before the field, so the control and the property hold the same order
    ''' number after a set.
    ''' </summary>
    Public Property VonBestellnr() As String
        Get
            Return Me._VonBestellnr
        End Get
        Set(ByVal Value As String)
            Me.tbx_VonBestellNr.Text = Value
            Me._VonBestellnr = Value
        End Set
    End Property

    Public Property BisBestellnr() As String
        Get
            Return Me._BisBestellnr
        End Get
        Set(ByVal Value As String)
            Me.tbx_BisBestellNr.Text = Value
            Me._BisBestellnr = Value
        End Set
    End Property


    ''' <summary>
    ''' Passes the start order-number box, the start HKZ combo and the start warehouse number to the
    ''' shared search helper, which looks up and fills in the chosen article.
    ''' </summary>
    Private Sub btn_VonBestellnr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_VonBestellnr.Click

        Dim tbx As EvrovanTextBox = Me.tbx_VonBestellNr
        Dim cbx As EvrovanComboBox = Me.cbx_VonHKZ

        Dim afc As New Suchen.Artikel_FormularControls
        afc.BestellNrSuchenUndBesetzen(tbx, cbx, CInt(cbx_VonLager.SelectedValue))

        ' Writes the local references back into the form fields, so a control replaced by the
        ' search routine through its parameter would be kept; the cast throws if the combo is not
        ' an EvrovanMCComboBox.
        Me.cbx_VonHKZ = CType(cbx, Controls.EvrovanMCComboBox)
        Me.tbx_VonBestellNr = tbx

    End Sub

    ''' <summary>
    ''' End-of-range order-number search; the warehouse passed is still taken from cbx_VonLager, not
    ''' cbx_BisLager.
    ''' </summary>
    Private Sub EvrovanButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EvrovanButton1.Click

        Dim tbx As EvrovanTextBox = Me.tbx_BisBestellNr
        Dim cbx As EvrovanComboBox = Me.cbx_BisHKZ

        Dim afc As New Suchen.Artikel_FormularControls
        afc.BestellNrSuchenUndBesetzen(tbx, cbx, CInt(cbx_VonLager.SelectedValue))

        Me.cbx_BisHKZ = CType(cbx, Controls.EvrovanMCComboBox)
        Me.tbx_BisBestellNr = tbx
    End Sub
    ''' <summary>
    ''' Same pattern as the order-number searches, but fills the start article-number box through
    ''' ArtikelNrSuchenUndBesetzen.
    ''' </summary>
    Private Sub btn_VonArtikelNr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_VonArtikelNr.Click


        Dim tbx As EvrovanTextBox = Me.tbx_VonArtikelNr
        Dim cbx As EvrovanComboBox = Me.cbx_VonHKZ

        Dim afc As New Suchen.Artikel_FormularControls
        afc.ArtikelNrSuchenUndBesetzen(tbx, cbx, CInt(cbx_VonLager.SelectedValue))

        Me.cbx_VonHKZ = CType(cbx, Controls.EvrovanMCComboBox)
        Me.tbx_VonArtikelNr = tbx

    End Sub

    Private Sub btn_BisArtikelNr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_BisArtikelNr.Click


        Dim tbx As EvrovanTextBox = Me.tbx_BisArtikelNr
        Dim cbx As EvrovanComboBox = Me.cbx_BisHKZ

        Dim afc As New Suchen.Artikel_FormularControls
        afc.ArtikelNrSuchenUndBesetzen(tbx, cbx, CInt(cbx_VonLager.SelectedValue))

        Me.cbx_BisHKZ = CType(cbx, Controls.EvrovanMCComboBox)
        Me.tbx_BisArtikelNr = tbx

    End Sub


    ''' <summary>
    ''' Matchcode search for the start of the range; every search button pairs its text box with the
    ''' HKZ combo on the same side.
    ''' </summary>
    Private Sub btn_VonMatchcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_VonMatchcode.Click


        Dim tbx As EvrovanTextBox = Me.tbx_VonMatchcode
        Dim cbx As EvrovanComboBox = Me.cbx_VonHKZ

        Dim afc As New Suchen.Artikel_FormularControls
        afc.MatchcodeSuchenUndBesetzen(tbx, cbx, CInt(cbx_VonLager.SelectedValue))

        Me.cbx_VonHKZ = CType(cbx, Controls.EvrovanMCComboBox)
        Me.tbx_VonMatchcode = tbx

    End Sub


    Private Sub btn_BisMatchcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_BisMatchcode.Click


        Dim tbx As EvrovanTextBox = Me.tbx_BisMatchcode
        Dim cbx As EvrovanComboBox = Me.cbx_BisHKZ

        Dim afc As New Suchen.Artikel_FormularControls
        afc.MatchcodeSuchenUndBesetzen(tbx, cbx, CInt(cbx_VonLager.SelectedValue))

        Me.cbx_BisHKZ = CType(cbx, Controls.EvrovanMCComboBox)
        Me.tbx_BisMatchcode = tbx

    End Sub

    ''' <summary>
    ''' Clears the main-goods-group description label.
    ''' </summary>
    Private Sub BezeichnungsTexteAnzeigen()
        bez_VonHauptWarenText.Text = ""
    End Sub

    ''' <summary>
    ''' Loads warehouse, dealer, storage-compartment and main-goods-group lists into both combos of
    ''' each pair, then blanks the group and compartment selections so those filters start empty.
    ''' </summary>
    Private Sub ControlsBesetzen()


        Dim afc As New Suchen.Artikel_FormularControls
        afc.LagerComboSetzen(cbx_VonLager, False)
        afc.LagerComboSetzen(cbx_BisLager, False)

        afc.HändlerComboSetzen(cbx_VonHKZ, False)
        afc.HändlerComboSetzen(cbx_BisHKZ, False)

        afc.LagerfachComboSetzen(cbx_VonLagerFach)
        afc.LagerfachComboSetzen(cbx_BisLagerFach)

        afc.HauptWarenGruppeComboSetzen(cbx_VonWarenGruppe, "")
        afc.HauptWarenGruppeComboSetzen(cbx_BisWarenGruppe, "")

        cbx_VonWarenGruppe.SelectedValue = ""
        cbx_VonWarenGruppe.Text = ""

        cbx_BisWarenGruppe.SelectedValue = ""
        cbx_BisWarenGruppe.Text = ""

        cbx_VonLagerFach.Text = ""
        cbx_BisLagerFach.Text = ""

        ' The number is assigned to the Text property through an implicit conversion to string.
        tbxBestand.Text = -999

        ' Both warehouse combos default to the configured main warehouse, or 0 when that setting
        ' is empty, so a fresh form covers exactly one warehouse.
        cbx_VonLager.SelectedValue = UtilInt.NZ(Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager, 0)
        cbx_BisLager.SelectedValue = UtilInt.NZ(Suchen.VorgabenVerwalten.globalVorgaben.Hauptlager, 0)

        Return
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value stays inside its SQL literal, e.g. O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal wert As String) As String
        Return Replace(wert, "'", "''")
    End Function

    ''' <summary>
    ''' Starts with " 1=1" so every condition can be appended as " AND ..."; each bound is inclusive
    ''' and is added only when its control is filled. For example, start warehouse 1, end warehouse
    ''' 3 and start HKZ "A" give " 1=1 AND Lagerkopf.LagerNummer &gt;= 1 AND LagerKopf.LagerNummer
    ''' &lt;= 3 AND Artikel.HKZ &gt;= 'A'".
    ''' </summary>
    Private Function EingrenzungBasteln() As String

        Try


            Dim eingrenzung As String = " 1=1"

            ' Warehouse numbers are appended without quotes; all text bounds below are quoted and
            ' escaped through SqlText.
            If UtilInt.NumLeer(cbx_VonLager.SelectedValue) = False Then
                eingrenzung = eingrenzung _
                           & " AND Lagerkopf.LagerNummer >= " & cbx_VonLager.SelectedValue
            End If


            If UtilInt.NumLeer(cbx_BisLager.SelectedValue) = False Then
                eingrenzung = eingrenzung _
                           & " AND LagerKopf.LagerNummer <= " & cbx_BisLager.SelectedValue
            End If

            If UtilString.IsStringLeer(cbx_VonHKZ.SelectedValue) = False Then
                eingrenzung = eingrenzung _
                          & " AND Artikel.HKZ >= '" & SqlText(cbx_VonHKZ.SelectedValue) & "'"
            End If

            If UtilString.IsStringLeer(cbx_BisHKZ.SelectedValue) = False Then
                eingrenzung = eingrenzung _
                          & " AND Artikel.HKZ <= '" & SqlText(cbx_BisHKZ.SelectedValue) & "'"
            End If


            If UtilString.IsStringLeer(tbx_VonBestellNr.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Artikel.Bestellnr >= '" & SqlText(tbx_VonBestellNr.Text) & "'"
            End If

            If UtilString.IsStringLeer(tbx_BisBestellNr.Text) = False Then
                eingrenzung = eingrenzung _
                          & " AND Artikel.Bestellnr <= '" & SqlText(tbx_BisBestellNr.Text) & "'"
            End If

            If UtilString.IsStringLeer(tbx_VonArtikelNr.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Artikel.ArtikelNummer >= '" & SqlText(tbx_VonArtikelNr.Text) & "'"
            End If

            If UtilString.IsStringLeer(tbx_BisArtikelNr.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Artikel.ArtikelNummer <= '" & SqlText(tbx_BisArtikelNr.Text) & "'"
            End If

            If UtilString.IsStringLeer(tbx_VonMatchcode.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Artikel.Matchcode >= '" & SqlText(tbx_VonMatchcode.Text) & "'"
            End If

            If UtilString.IsStringLeer(tbx_BisMatchcode.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Artikel.Matchcode <= '" & SqlText(tbx_BisMatchcode.Text) & "'"
            End If

            ' Goods group and storage compartment use the combo's Text, while HKZ uses
            ' SelectedValue.
            If UtilString.IsStringLeer(cbx_VonWarenGruppe.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Artikel.Hauptwarengruppe >= '" & SqlText(cbx_VonWarenGruppe.Text) & "'"
            End If

            If UtilString.IsStringLeer(cbx_BisWarenGruppe.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Artikel.Hauptwarengruppe <= '" & SqlText(cbx_BisWarenGruppe.Text) & "'"
            End If

            If UtilString.IsStringLeer(cbx_VonLagerFach.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Lagerkopf.[Lagerfach Nr] >= '" & SqlText(cbx_VonLagerFach.Text) & "'"
            End If

            If UtilString.IsStringLeer(cbx_BisLagerFach.Text) = False Then
                eingrenzung = eingrenzung _
                           & " AND Lagerkopf.[Lagerfach Nr] <= '" & SqlText(cbx_BisLagerFach.Text) & "'"
            End If

            ' The stock clause needs a value other than -9999, a non-empty operator, and an
            ' operator that is one of the cbx_BestandBool items, so only listed operators reach
            ' the SQL. With ">=" and "0", it appends " AND Lagerkopf.Lagerbestand >=0".
            If UtilDouble.NZ(tbxBestand.Text, 0) <> -9999 AndAlso _
                UtilString.IsStringLeer(cbx_BestandBool.Text) = False AndAlso _
                cbx_BestandBool.Items.Contains(cbx_BestandBool.Text) Then

                ' The invariant culture writes a fractional stock value with a dot, e.g. 2.5,
                ' whatever the user's locale.
                eingrenzung = eingrenzung _
                           & " AND Lagerkopf.Lagerbestand " & cbx_BestandBool.Text & UtilDouble.NZ(tbxBestand.Text, 0).ToString(System.Globalization.CultureInfo.InvariantCulture)

            End If

            Return eingrenzung

        Catch ex As Exception
            Return "1=1"
        End Try

    End Function

    ''' <summary>
    ''' Does nothing while the form is still loading; otherwise it binds the rows returned for the
    ''' current filter with False to the preview grid.
    ''' </summary>
    Private Sub grdLöschenDatenVorschauSetzen()

        If BeimLAden = True Then
            Exit Sub
        End If

        Dim lf As New Lager_Funktionen
        grdDruckDaten.DataSource = lf.LagerArtikelLöschen(EingrenzungBasteln, False)

    End Sub

    Private Sub tabDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabDrucken.Click
        ' Only the preview tab loads data, and it rebuilds the filter each time it is clicked;
        ' every other tab unbinds the grid.
        If tabDrucken.SelectedTab.Name = "tabDatenVorschau" Then
            grdLöschenDatenVorschauSetzen()
        Else
            grdDruckDaten.DataSource = Nothing
        End If
    End Sub

    Public Sub New()

        InitializeComponent()
        ' Set before ControlsBesetzen, so a preview triggered while the combos are being filled
        ' returns early.
        Me.BeimLAden = True


        ControlsBesetzen()

    End Sub
    ''' <summary>
    ''' Loading guard; it is true from construction until the form is first shown.
    ''' </summary>
    Dim BeimLAden As Boolean = True
    Private Sub LagerArtikelLöschen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BeimLAden = False
    End Sub

    ''' <summary>
    ''' Despite its name, this button performs the deletion; it runs only on Yes and builds the
    ''' filter again from the controls at click time, not from the rows shown in the preview grid.
    ''' </summary>
    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click

        If Quatero.Basis.Forms.EvrovanMsgBox.Show("Achtung - Sie beabsichtigen Lagerartikel zu löschen. Diese Aktion kann nicht mehr rückgängig gemacht werden", EvrovanMsgBoxStyle.ButtonYesNo, "Lagerartikel löschen", "Abbrechen", "Lagerartikel löschen", "löschen", "Lagerartikel löschen") = Windows.Forms.DialogResult.Yes Then

            Dim LagFkt As New Lager_Funktionen
            LagFkt.LagerArtikelLöschen(EingrenzungBasteln, True)
            ' The completion message is shown after LagerArtikelLöschen returns; its result is not
            ' checked here.
            EvrovanMsgBox.Show("Fertig", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If

    End Sub
End Class
