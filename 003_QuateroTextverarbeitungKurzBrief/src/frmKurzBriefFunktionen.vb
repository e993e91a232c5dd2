Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

''' <summary>
''' The letter window's start and the work its other files call: the editor, the empty letter and
''' recipient records of frmKurzBriefMain, the salutation, reading a letter back, the edit mode
''' and the archive settings.
''' </summary>
Partial Public Class frmKurzBrief

    Private m_AnredeImText As String

    Public Sub New(ByVal frmParent As frmKurzBriefMain)
        MyBase.New()
        InitializeComponent()
        m_FrmKurzbriefMain = frmParent
        UserID = UtilInt.NZ(ZugriffRecht.GetCurrentUserID(), 0)
    End Sub

    Private Sub frmKurzBrief_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        f = New frmEditor(Me)
        SubFormHolderKurzBrief.SubForm = f
        frmRTF = New frmRTF()
        CBGruppe.Items.Add("Kunde")
        CBGruppe.Items.Add("Sonstige")
        CBGruppe.SelectedIndex = 0
        NeuerBrief()
        If RegistryBool.GetSetting(RegistrySection.KurzBrief, "GBoxAdrVis", False) Then
            klappenSize1 = CInt(RegistryDouble.GetSetting(RegistrySection.KurzBrief, "GBoxAdrHeight", GBoxAdr.Height))
            lbl1Click()
        End If
        If RegistryBool.GetSetting(RegistrySection.KurzBrief, "GBoxZVis", False) Then
            klappenSize2 = CInt(RegistryDouble.GetSetting(RegistrySection.KurzBrief, "GBoxZHeight", GBoxZ.Height))
            lbl2Click()
        End If
        Dim zoomFaktor As Double = RegistryDouble.GetSetting(RegistrySection.KurzBrief, "ZoomFaktor", 1)
        Zoom.Value = CInt(zoomFaktor * 100)
        f.ZoomFaktor = zoomFaktor
        FelderEntsperren()
    End Sub

    ''' <summary>An empty letter with one empty recipient (the queries give the columns only).</summary>
    Public Sub NeuerBrief()
        DatenIn("SELECT BriefID,Sachbearbeiter,Betreff,RTFText,Datum,RegieVorgang,ProjektVorgang,BestellVorgang,RTF,gedrucktam,UnserZeichen,UnsereNachricht FROM KurzBriefBrief WHERE BriefID = -1", m_FrmKurzbriefMain.BS_Brief, True)
        DatenIn("SELECT ID,KundenNr,BriefId,Anrede,Name1,Name2,Name3,zuHänden,Straße,PLZ,Ort,Land,IhrZeichen,IhreNachricht,Fax,Tel,eMail,KundenGr FROM KurzBriefUser WHERE ID = -1", m_FrmKurzbriefMain.BS_User)
        m_FrmKurzbriefMain.BS_Brief.AddNew()
        m_FrmKurzbriefMain.BS_User.AddNew()
        CType(m_FrmKurzbriefMain.BS_Brief.Current, DataRowView)("Datum") = Date.Today
        BriefanredeDa = False
        m_AnredeImText = Nothing
        m_Briefanrede = Nothing
    End Sub

    ''' <summary>Opens the saved letter BriefID with its recipients, the recipient UserID current.</summary>
    Public Sub BriefLaden(ByVal BriefID As Integer, Optional ByVal UserID As Integer = 0)
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT BriefID,Sachbearbeiter,Betreff,RTFText,Datum,RegieVorgang,ProjektVorgang,BestellVorgang,RTF,gedrucktam,UnserZeichen,UnsereNachricht FROM KurzBriefBrief WHERE BriefID = @BriefID"
        cmd.Parameters.AddWithValue("@BriefID", BriefID)
        SqlReBrief = SqlConnector.GetDataEdit(cmd)
        m_FrmKurzbriefMain.BS_Brief.DataSource = SqlReBrief.DataTable
        cmd = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT ID,KundenNr,BriefId,Anrede,Name1,Name2,Name3,zuHänden,Straße,PLZ,Ort,Land,IhrZeichen,IhreNachricht,Fax,Tel,eMail,KundenGr FROM KurzBriefUser WHERE BriefId = @BriefID"
        cmd.Parameters.AddWithValue("@BriefID", BriefID)
        SqlReUser = SqlConnector.GetDataEdit(cmd)
        m_FrmKurzbriefMain.BS_User.DataSource = SqlReUser.DataTable
        If UserID <> 0 Then m_FrmKurzbriefMain.BS_User.Position = m_FrmKurzbriefMain.BS_User.Find("ID", UserID)
        BriefanredeDa = True
        m_AnredeImText = Nothing
        f.propVerändert = False
        TextWurdeGeaendert = False
        verändert = False
    End Sub

    ''' <summary>Reads the letter on screen back, after its print date was set.</summary>
    Private Sub RefreshFelder()
        BriefLaden(UtilInt.NZ(txtID.Text), UtilInt.NZ(txtUserID.Text))
    End Sub

    ''' <summary>Reads the new recipient back with its ID and the letter it was linked to.</summary>
    Private Sub RefreshUserFelder()
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT BriefID FROM KurzBriefUser WHERE ID = @ID"
        cmd.Parameters.AddWithValue("@ID", UtilInt.NZ(txtUserID.Text))
        BriefLaden(UtilInt.NZ(SqlConnector.GetOneValue(cmd)), UtilInt.NZ(txtUserID.Text))
    End Sub

    ''' <summary>
    ''' The letter opens with the address's salutation, or the general one without it. A
    ''' salutation this form put in before is replaced, the rest of the text stays.
    ''' </summary>
    Private Sub BriefanredeFormat()
        Dim anrede As String = If(UtilString.IsStringLeer(m_Briefanrede), "Sehr geehrte Damen und Herren,", m_Briefanrede)
        Dim rtb As RichTextBox = f.RTBEditor
        If m_AnredeImText IsNot Nothing AndAlso rtb.Text.StartsWith(m_AnredeImText) Then
            rtb.Select(0, m_AnredeImText.Length)
            rtb.SelectedText = anrede
        ElseIf Not rtb.Text.StartsWith(anrede) Then
            rtb.Select(0, 0)
            rtb.SelectedText = anrede & vbLf & vbLf
        End If
        m_AnredeImText = anrede
    End Sub

    ''' <summary>
    ''' Writes what the fields show into their records, as leaving each field would; a text that
    ''' is no value of its column (an empty date mask or number) leaves the column as it was.
    ''' </summary>
    Private Shared Sub FelderSchreiben(ByVal parent As Control)
        For Each c As Control In parent.Controls
            For Each b As Binding In c.DataBindings
                Try
                    b.WriteValue()
                Catch ex As FormatException
                Catch ex As ArgumentException
                End Try
            Next
            FelderSchreiben(c)
        Next
    End Sub

    Private Sub FunktionBearbeiten()
        FunktionTyp = cmdFunktionenTyp.FunktionBearbeiten
        cmdFunktionen.Text = "Bearbeiten"
    End Sub

    Private Sub FunktionSpeichern()
        FunktionTyp = cmdFunktionenTyp.FunktionSpeichern
        cmdFunktionen.Text = "Speichern"
    End Sub

    ''' <summary>Editing saves on the second click and locks the fields again.</summary>
    Private Sub cmdFunktionen_Click(sender As Object, e As EventArgs) Handles cmdFunktionen.Click
        If FunktionTyp = cmdFunktionenTyp.FunktionSpeichern Then InDBSpeichern()
        FelderBearbeiten()
    End Sub

    ''' <summary>True when archiving is on and the user is to be asked (bytConfig 0 or missing).</summary>
    Private ReadOnly Property ELOArchivierungFragen As Boolean
        Get
            Return ELOArchivierungAktiv AndAlso RegistryInt.GetSetting(RegistrySection.ELOArchivierung, "bytConfig", 0) = 0
        End Get
    End Property

    Private ReadOnly Property ELOArchivierungAktiv As Boolean
        Get
            Return RegistryBool.GetSetting(RegistrySection.ELOArchivierung, "blnArchivierung", False)
        End Get
    End Property
End Class
