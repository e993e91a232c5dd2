Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

''' <summary>
''' The plainest article panel of the tree: either fields of the Artikel row, bound to the main
''' form's bsArt and saved with it, or a grid of the rows of one table that belong to the article,
''' written when the main form saves. The panels without a layout of their own build on it.
''' </summary>
Public Class ArtikelDetailsEinfach
    Inherits EvrovanForm
    Implements IArtikelDetailForm

    Protected m_MainForm As ArtikelMain
    Private m_Artikel As Artikel
    Private ReadOnly m_Sql As String
    Private ReadOnly m_Felder As New Dictionary(Of String, Control)
    Private m_Gebunden As Boolean
    Protected ReadOnly grd As DataGridView
    Protected ReadOnly bs As New BindingSource

    Private Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        m_Artikel = nArtikel
        m_MainForm = nMainForm
        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True
        FormBorderStyle = FormBorderStyle.None
    End Sub

    ''' <summary>Grid panel: nSql selects the rows, {0} stands for the Artikelident.</summary>
    Protected Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain, ByVal nSql As String, ByVal nBearbeitbar As Boolean)
        Me.New(nArtikel, nMainForm)
        m_Sql = nSql
        grd = New DataGridView With {.Dock = DockStyle.Fill, .DataSource = bs, .ReadOnly = Not nBearbeitbar,
                                     .AllowUserToAddRows = nBearbeitbar, .AllowUserToDeleteRows = nBearbeitbar}
        Controls.Add(grd)
    End Sub

    ''' <summary>
    ''' Field panel: a label and a text box for each column of the Artikel row; a name starting with
    ''' "?" is a yes/no column and gets a check box.
    ''' </summary>
    Protected Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain, ByVal ParamArray nFelder() As String)
        Me.New(nArtikel, nMainForm)
        Dim tbl As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
        For Each f In nFelder
            Dim Feld As String = f.TrimStart("?"c)
            Dim ctl As Control = If(f.StartsWith("?"), New CheckBox, CType(New TextBox With {.Width = 300}, Control))
            ctl.Name = Feld
            tbl.Controls.Add(New Label With {.Text = Feld, .AutoSize = True, .Anchor = AnchorStyles.Left})
            tbl.Controls.Add(ctl)
            m_Felder(Feld) = ctl
        Next
        Controls.Add(tbl)
    End Sub

    ''' <summary>The control of a column of the field panel.</summary>
    Protected ReadOnly Property Feld(ByVal Name As String) As Control
        Get
            Return m_Felder(Name)
        End Get
    End Property

    Private ReadOnly Property Bearbeiten As Boolean
        Get
            Return m_MainForm IsNot Nothing AndAlso m_MainForm.AnsichtStatus <> ArtikeluebersichtStatus.Ansehen
        End Get
    End Property

    Public Overridable Sub ShowArtikel(ByVal nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        If nArtikel IsNot Nothing Then m_Artikel = nArtikel
        If m_Sql IsNot Nothing Then
            SqlRe = ArtikelConnect.SqlConnector.GetDataEdit(String.Format(m_Sql, m_Artikel.ArtikelIdent))
            If SqlRe IsNot Nothing AndAlso SqlRe.DataTable.Columns.Contains("Artikelident") Then
                SqlRe.DataTable.Columns("Artikelident").DefaultValue = m_Artikel.ArtikelIdent
            End If
            bs.DataSource = If(SqlRe Is Nothing, Nothing, SqlRe.DataTable)
        ElseIf Not m_Gebunden AndAlso m_MainForm IsNot Nothing Then
            Dim Spalten = m_MainForm.bsArt.GetItemProperties(Nothing)
            For Each p In m_Felder
                If Spalten.Find(p.Key, True) Is Nothing Then Continue For
                p.Value.DataBindings.Add(If(TypeOf p.Value Is CheckBox, "Checked", "Text"), m_MainForm.bsArt, p.Key, True)
            Next
            m_Gebunden = True
        End If
    End Sub

    ''' <summary>Grid panel: writes its rows while the main form saves (edit or create mode).</summary>
    Public Overridable Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        Validate()
        If m_Sql Is Nothing Then Return
        bs.EndEdit()
        If Bearbeiten AndAlso SqlRe IsNot Nothing Then SqlRe.SaveChanges()
    End Sub

    Public Overridable Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
        If m_Sql IsNot Nothing Then ShowArtikel(Nothing)
    End Sub

    Public Property Artikel As Artikel Implements IArtikelDetailForm.Artikel
        Get
            Return m_Artikel
        End Get
        Set(value As Artikel)
            m_Artikel = value
        End Set
    End Property

    Public Property SqlRe As SqlConnectResult Implements IArtikelDetailForm.SqlRe

End Class
