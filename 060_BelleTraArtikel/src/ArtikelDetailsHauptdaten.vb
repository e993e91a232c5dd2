Imports BelleTra.Artikel.Daten
Imports lorreZo
Imports Quatero.Basis
Imports Belletra.Basis.Data.Datenhaltung
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Belletra.Reservierung
Imports Belletra.Faktura.Access

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ArtikelDetailsHauptdaten
    Inherits EvrovanForm
    Implements IArtikelDetailForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents labelEinband As Label
    Friend WithEvents txtEinband As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbVerlagOrg As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblVerlag As Label
    Friend WithEvents cmd_VerlageBearbeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents labelVerlag As Label
    Friend WithEvents cmbVerlagszusammenschluss As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblAuslieferung As Label
    Friend WithEvents cmbAuslieferung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents imgVKBLockiert As Quatero.Controls.EvrovanButton
    Friend WithEvents Label3 As Label
    Friend WithEvents txtArtikelident As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_ISBNFormatiert As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtDispo_Bemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbMengenEinheit As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txt_Verplant_Abo As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txt_Verplant_Normal As Quatero.Controls.EvrovanTextBox

#Region "Globale Variablen"

    ''' <summary>
    ''' Das Artikelobjekt
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Artikel As Artikel

    Private m_MainForm As ArtikelMain

    ''' <summary>
    ''' Funktionsaufrufe der Detailansichten zuordnen zur Artikel-ID
    ''' </summary>
    ''' <remarks></remarks>
    Private m_Funktionsaufrufe As Dictionary(Of Integer, String)

    ''' <summary>
    ''' Datatable zur Steuerung der Warengruppen
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dtWarGr As DataTable

    ''' <summary>
    ''' Datatable zur Steuerung der Warengruppenindex
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dtWarGrIndex As DataTable

    ''' <summary>
    ''' Datatable zur Übergabe der Bestellt-Kennzeichnung an den Artikel
    ''' </summary>
    ''' <remarks></remarks>
    Private m_dtBestellt As DataTable

    Private m_BeimLaden As Boolean

    Private m_Zusammenschluss As String

    Private m_Auslieferung As String

    ''' <summary>
    ''' der alte Verkaufspreis vor kopieren der Lieferantendaten
    ''' </summary>
    ''' <remarks></remarks>
    Private Property OldVK As Double

    ''' <summary>
    ''' gibt an, ob der VK manuell gesetzt wurde
    ''' </summary>
    ''' <remarks></remarks>
    Private Property VKManuellgesetzt As Boolean

    Private m_loadVerlagOrgSource As Boolean

    Private m_loadVerlagSource As Boolean

    Private m_Gebunden As Boolean

    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe

#End Region

    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel
        Get
            Return m_Artikel
        End Get
        Set(value As Artikel)
            m_Artikel = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the article: the fields are bound to the main form's Artikel row (bsArt) once, the
    ''' figures beside them (margin, stock, orders, reservations, cover) are read anew.
    ''' </summary>
    Public Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        If nArtikel IsNot Nothing Then m_Artikel = nArtikel
        If m_Artikel Is Nothing OrElse m_MainForm Is Nothing OrElse m_MainForm.bsArt.DataSource Is Nothing Then Return
        Dim WarBeimLaden As Boolean = m_BeimLaden
        m_BeimLaden = True
        If Not m_Gebunden Then FelderBinden()
        m_Artikel.Nachlesen(False)
        Dim MwstFaktor As Double = m_Artikel.GetMwstFaktor()
        txt_VK_Anzeige.Text = Format(m_Artikel.VK, "#,##0.00")
        txt_Spanne.Text = If(m_Artikel.VK = 0, "", Format(ArtikelVKKalkulieren.NeueHandelsspanneBerechnen(m_Artikel.EK, MwstFaktor, m_Artikel.VK) * 100, "0.0"))
        txt_BestandAnzeige.Text = CStr(m_Artikel.Bestand)
        txt_BestellAnzahl.Text = m_Artikel.AnzahlBestellungen
        txt_AOAnzahl.Text = CStr(m_Artikel.getBestellmengeAOundBE())
        txt_Verplant.Text = m_Artikel.AnzahlReservierungen
        txt_Disponibel.Text = CStr(m_Artikel.Bestand - Quatero.Basis.Datentypen.UtilDouble.NZ(m_Artikel.AnzahlReservierungen))
        imgVKBLockiert.Visible = m_Artikel.VK_blockieren
        CoverAnzeigen()
        m_BeimLaden = WarBeimLaden
    End Sub

    ''' <summary>Each control to its column of the Artikel row, where the row has that column.</summary>
    Private Sub FelderBinden()
        Dim Spalten = m_MainForm.bsArt.GetItemProperties(Nothing)
        For Each b In {({txtArtikelNummer, "Text", "Artikelnummer"}), ({txtArtikelident, "Text", "Artikelident"}), ({txt_ISBNFormatiert, "Text", "ISBN"}),
                       ({txt_Titel, "Text", "Bezeichnung"}), ({txt_Untertitel, "Text", "Untertitel"}), ({cmb_Autor, "Text", "Autor"}),
                       ({cmbVerlagOrg, "Text", "Verlag_Org"}), ({cmbVerlagszusammenschluss, "Text", "Verlag"}), ({cmbAuslieferung, "Text", "VerlagzusammenschlussBezeichnung"}),
                       ({txtEinband, "Text", "Einband"}), ({txtErscheinungsjahr, "Text", "ErschJahr"}), ({cmb_WarGr, "SelectedValue", "Warengruppe"}),
                       ({cmb_WarGrIndex, "SelectedValue", "WarGrIndex"}), ({cmbMengenEinheit, "SelectedValue", "EinheitText"}),
                       ({check_EindeutigeZuweisung, "Checked", "EindeutigeZuweisung"}), ({check_BratavanRegal, "Checked", "BratavanRegal"}),
                       ({txt_NettoEK, "Text", "EK"}), ({txt_VK, "Text", "VK"}), ({cmb_MWST, "SelectedIndex", "MWST"}),
                       ({txtEKDatum, "Text", "LetztEKDatum"}), ({txtVKDatum, "Text", "LetztVKDatum"}), ({txt_Bestand, "Text", "Bestand"})}
            If Spalten.Find(CStr(b(2)), True) IsNot Nothing Then CType(b(0), Control).DataBindings.Add(CStr(b(1)), m_MainForm.bsArt, CStr(b(2)), True)
        Next
        m_Gebunden = True
    End Sub

    Private Sub CoverAnzeigen()
        pic_Cover.Image = Nothing
        If m_Artikel.HasCoverbild() Then pic_Cover.ImageLocation = CStr(m_Artikel.getCoverPath())
    End Sub

    ''' <summary>Ends the edit of the Artikel row while the main form is editing; it saves the row.</summary>
    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        Validate()
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AnsichtStatus <> ArtikeluebersichtStatus.Ansehen Then m_MainForm.bsArt.EndEdit()
    End Sub

    ''' <summary>The main form has read the row again; the figures follow it.</summary>
    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
        VKManuellgesetzt = False
        ShowArtikel(Nothing)
    End Sub

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then m_MainForm.ArtikelBaum.SelectPrevNote()
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then m_MainForm.ArtikelBaum.SelectNextNote()
    End Sub

    ''' <summary>Index 1 ("best. AO/BE") shows the quantity ordered as AO/BE beside the orders.</summary>
    Private Sub cmb_Bestellt_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmb_Bestellt.SelectedValueChanged
        txt_AOAnzahl.Visible = cmb_Bestellt.SelectedIndex = 1
    End Sub

    Private Sub cmd_CoverHolen_Click(sender As Object, e As EventArgs) Handles cmd_CoverHolen.Click
        If m_Artikel Is Nothing Then Return
        If m_Artikel.DownloadCover() Then
            CoverAnzeigen()
        Else
            EvrovanMsgBox.Show("Für diesen Artikel wurde kein Cover gefunden.", EvrovanMsgBoxStyle.ButtonOKOnly)
        End If
    End Sub

    Private Sub cmd_CoverLöschen_Click(sender As Object, e As EventArgs) Handles cmd_CoverLöschen.Click
        If m_Artikel Is Nothing OrElse Not m_Artikel.HasCoverbild() Then Return
        pic_Cover.ImageLocation = Nothing
        pic_Cover.Image = Nothing
        IO.File.Delete(CStr(m_Artikel.getCoverPath()))
    End Sub

    ''' <summary>Enter on the stock shown opens the stock bookings of the article.</summary>
    Private Sub txt_BestandAnzeige_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_BestandAnzeige.KeyDown
        If e.KeyCode = Keys.Enter AndAlso m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            e.SuppressKeyPress = True
            m_MainForm.ArtikelBaum.SelectAnlegenNode(ArtikelBaum.ArtikelDetail.LagerBuchungen)
        End If
    End Sub

    ''' <summary>Typing a price marks the VK as set by hand; the price before is kept in OldVK.</summary>
    Private Sub txt_VK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_VK.KeyPress
        If m_BeimLaden OrElse VKManuellgesetzt OrElse m_Artikel Is Nothing Then Return
        OldVK = m_Artikel.VK
        VKManuellgesetzt = True
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is only disposed when called through Dispose(), not from the finalizer,
        ' because other managed objects may already have been collected during finalization.
        ' components can stay Nothing when no component needed it, and the check avoids a
        ' NullReferenceException in that case.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        ' The base call must run on both paths, whatever disposing is, or the form's window handle
        ' and the controls in its collection are not released.
        MyBase.Dispose(disposing)
    End Sub

End Class
