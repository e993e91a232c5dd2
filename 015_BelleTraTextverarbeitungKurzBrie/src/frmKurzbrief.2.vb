' Builds the short-letter form: construction stores the parent main form or an address number and
' group, and Load then wires in an editor subform and binds letter and recipient columns to the
' parent's BS_Brief and BS_User binding sources. Load also restores the collapsed header groups
' and zoom from the registry and fills the group list, so the parent must be set before the form
' loads.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Imports Quatero.Basis.Datentypen
Imports Belletra.Textverarbeitung.Datenbank
Partial Public Class frmKurzBrief
    Inherits EvrovanForm

    Dim AdrBoxState As Integer = 0
    Dim ZoomBoxState As Integer = 0
    Dim FelderGebunden As Boolean = False
    Private SpeichernClick As Boolean = False
    Private frmRTF As New frmRTF()
    ''' <summary>
    ''' Falls back to 0 through NZ when no current user ID is returned; the value is kept as a
    ''' String.
    ''' </summary>
    Dim UserID As String = UtilInt.NZ(ZugriffRecht.GetCurrentUserID(), 0)
    Dim AllowZoom As Boolean = False
    Dim Serienbrief As Boolean = False
    Public verändert As Boolean = False
    Public bearbeiten As Boolean = False
    Public TextWurdeGeaendert As Boolean = False
    Dim Start As Boolean = False
    Dim Start2 As Boolean = True
    Dim SigStart As Boolean = True
    Dim tblKurzBrief As New DataTable("KurzBrief")
    Dim Gebunden As Boolean = False
    Dim GebundenBrief As Boolean = False
    Dim BriefanredeDa As Boolean = False

    ''' <summary>
    ''' Chains to New(0, 0), so address number and group start at zero; the parent is assigned
    ''' afterwards but before Load reads its binding sources.
    ''' </summary>
    Public Sub New(ByVal frmParent As frmKurzBriefMain)
        Me.New(0, 0)
        Me.m_FrmKurzbriefMain = frmParent
    End Sub
    Public Sub New(ByVal AdrNummer As Integer, ByVal AdrGruppe As Integer)
        MyBase.New()
        InitializeComponent()
        _addressNumber = AdrNummer
        _addressGroup = AdrGruppe
    End Sub
    Private Sub frmKurzBrief_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim StrQry As String = ""

        EditorForm = New frmEditor(Me)
        SubFormHolderKurzBrief.SubForm = EditorForm

        ' The letter and recipient queries are both keyed on -1.
        StrQry = "SELECT BriefID,Sachbearbeiter,Betreff,RTFText,Datum,RegieVorgang,ProjektVorgang,BestellVorgang,RTF,gedrucktam,UnserZeichen,UnsereNachricht FROM KurzBriefBrief WHERE BriefID = -1"
        Me.DatenIn(StrQry, Me.m_FrmKurzbriefMain.BS_Brief, True)

        StrQry = "SELECT ID,KundenNr,BriefId,Anrede,Name1,Name2,Name3,zuHänden,Straße,PLZ,Ort,Land,IhrZeichen,IhreNachricht,Fax,Tel,eMail,KundenGr FROM KurzBriefUser WHERE ID = -1"
        Me.DatenIn(StrQry, Me.m_FrmKurzbriefMain.BS_User, False)

        BriefanredeFormat()
        ' Places the caret after the existing editor text once the salutation has been formatted.
        EditorForm.RTBEditor.SelectionStart = EditorForm.RTBEditor.Text.Length

        ' Gruppe 1 (Adresse) kollabieren
        Dim GBoxAdrVis As Boolean = RegistryBool.getSetting(RegistrySection.BriefKopf, "GBoxAdrVis")
        ' AdrBoxState is reset and the saved height loaded before lbl1Click, so the toggle always
        ' starts from state 0 with that height.
        If GBoxAdrVis Then
            AdrBoxState = 0
            klappenSize1 = CInt(RegistryDouble.GetSetting(RegistrySection.BriefKopf, "GBoxAdrHeight"))
            lbl1Click()
        End If

        ' Gruppe 2 (Zeichen,Datum,Bearbeiter etc.) kollabieren
        Dim GBoxZVis As Boolean = RegistryBool.getSetting(RegistrySection.BriefKopf, "GBoxZVis")
        If GBoxZVis Then
            ZoomBoxState = 0
            klappenSize2 = CInt(RegistryDouble.GetSetting(RegistrySection.BriefKopf, "GBoxZHeight"))
            lbl2Click()
        End If


        ' Zoom-Faktor laden
        Dim zoomFaktor As Double = RegistryDouble.GetSetting(RegistrySection.BriefKopf, "ZoomFaktor", 1)
        ' The registry stores a factor with default 1, and the slider takes a percentage, e.g.
        ' 1.25 becomes 125.
        Zoom.Value = zoomFaktor * 100
        EditorForm.ZoomFaktor = zoomFaktor

        'Gruppen werden in der Combobox angezeigt
        CBGruppe.Items.Add("Kunde")
        CBGruppe.Items.Add("Personal")
        CBGruppe.Items.Add("Lieferanten")
        ' Index 0 selects "Kunde", the first of the three groups just added.
        CBGruppe.SelectedIndex = 0
        cmbVorlage.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Despite its name, this runs when the form itself loses focus and rewrites the form's Text as
    ''' a date, using today as the reference.
    ''' </summary>
    Private Sub ctlDatumEingabe_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        Debug.Print("ctlDatumEingabe_LostFocus")
        Me.Text = UtilString.FormatAsDate(Me.Text, DateTime.Today, True, True)
    End Sub
End Class
