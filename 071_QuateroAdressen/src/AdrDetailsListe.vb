Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

''' <summary>
''' A detail panel that lists the rows of one table that belong to the address. An editable list
''' gets the address keys as defaults of new rows and is written when the main form saves; a
''' read-only list opens a row on double click (Oeffnen).
''' </summary>
Public MustInherit Class AdrDetailsListe
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrDetailForm

    Protected m_Adresse As Adresse
    Protected m_MainForm As AdrMain
    Protected m_SqlRe As SqlConnectResult
    Protected ReadOnly bsListe As New BindingSource
    Protected ReadOnly grdListe As New DataGridView With {.Dock = DockStyle.Fill, .Name = "grdListe", .DataSource = bsListe,
                                                         .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells}
    Private ReadOnly m_Bearbeitbar As Boolean

    Protected Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain, ByVal Bearbeitbar As Boolean)
        MyBase.New()
        m_Adresse = nAdresse
        m_MainForm = nMainForm
        m_Bearbeitbar = Bearbeitbar
        grdListe.ReadOnly = Not Bearbeitbar
        grdListe.AllowUserToAddRows = Bearbeitbar
        grdListe.AllowUserToDeleteRows = Bearbeitbar
        Controls.Add(grdListe)
        AddHandler grdListe.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 AndAlso bsListe.Current IsNot Nothing Then Oeffnen(CType(bsListe.Current, DataRowView).Row)
    End Sub

    ''' <summary>The query of the rows of the address (Nummer and Gruppe as @Nummer and @Gruppe).</summary>
    Protected MustOverride Function Abfrage() As String

    ''' <summary>Sets the address keys of a new row (editable lists).</summary>
    Protected Overridable Sub SchluesselVorbelegen(ByVal dt As DataTable)
    End Sub

    ''' <summary>Opens the row the user double-clicked.</summary>
    Protected Overridable Sub Oeffnen(ByVal Zeile As DataRow)
    End Sub

    Private Sub AdrDetailsListe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowAdresse(m_Adresse)
    End Sub

    Public Overridable Sub ShowAdresse(ByVal nAdresse As Adresse)
        If nAdresse IsNot Nothing Then m_Adresse = nAdresse
        Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = Abfrage()
        cmd.Parameters.AddWithValue("@Nummer", m_Adresse.Nummer)
        cmd.Parameters.AddWithValue("@Gruppe", CInt(m_Adresse.Gruppe))
        If m_Bearbeitbar Then
            m_SqlRe = AdrConnect.SqlConnector.GetDataEdit(cmd)
            SchluesselVorbelegen(m_SqlRe.DataTable)
            bsListe.DataSource = m_SqlRe.DataTable
        Else
            bsListe.DataSource = AdrConnect.SqlConnector.GetData(cmd)
        End If
    End Sub

    Public Property Adresse As Adresse
        Get
            Return m_Adresse
        End Get
        Set(value As Adresse)
            m_Adresse = value
        End Set
    End Property

    Public Property SqlRe As SqlConnectResult
        Get
            Return m_SqlRe
        End Get
        Set(value As SqlConnectResult)
            m_SqlRe = value
        End Set
    End Property

    ''' <summary>Called by the main form when it saves: writes the edited rows.</summary>
    Public Overridable Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
        If Not m_Bearbeitbar OrElse m_SqlRe Is Nothing Then Return
        Validate()
        bsListe.EndEdit()
        m_SqlRe.SaveChanges()
    End Sub

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
        ShowAdresse(m_Adresse)
    End Sub

End Class
