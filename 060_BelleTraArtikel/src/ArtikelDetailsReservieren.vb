' Shows the reservations for one article inside an ArtikelMain form, which owns the binding
' source, the article tree and the view state. The constructor stores the article and the main
' form, and Load then runs two setup methods that are empty. ShowArtikel(nArtikel) hands pending
' edits back to the main form before it switches articles. The prev and next buttons select the
' Details and BestellNr nodes of the main form's tree. A shared paint helper colours grid rows by
' comparing the assigned quantity with the ordered quantity.
Imports Quatero.Basis.Datentypen

''' <summary>
'''  Klasse für die eine Reservierung zu einem Artikel
''' </summary>
Public Class ArtikelDetailsReservieren
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IArtikelDetailForm


#Region "Member"
    Private m_Artikel As Artikel
    Dim m_MainForm As ArtikelMain
    Dim m_SqlReKopf As Quatero.Basis.Datenbank.SqlConnectResult
    Dim m_SqlRePos As Quatero.Basis.Datenbank.SqlConnectResult
    Dim m_VorgangNummer As String
#End Region

#Region "Construct"

    Public Sub New(ByVal nArtikel As Artikel, ByVal nMainForm As ArtikelMain)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Puts both navigation buttons in the base form's exclusion list, so its enabled-state
        ' handling leaves them alone.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        m_Artikel = nArtikel
        ' ShowArtikel(nArtikel) and SetDataChangesToMain use m_MainForm without a Nothing check,
        ' so callers must pass a main form.
        m_MainForm = nMainForm
    End Sub


    Private Sub ArtikelDetailsReservierungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormular()
        ShowArtikel()
    End Sub


    Private Sub LoadFormular()
    End Sub

    Private Sub ShowArtikel()

    End Sub

#End Region


    ''' <summary>
    ''' The grid needs columns named Zugewiesen and MengeBestellt. A row is light green when only
    ''' Zugewiesen is set and light red when only MengeBestellt is set, both as judged by
    ''' UtilDouble.NumLeer. It is orange when less is assigned than ordered, and transparent
    ''' otherwise.
    ''' </summary>
    Public Shared Sub PositionenZeilenFarbeSetzen(ByRef grd As Quatero.Controls.EvrovanDataGridView, ByRef e As System.Windows.Forms.DataGridViewCellPaintingEventArgs)
        Try
            ' Skips the header row, where RowIndex is -1, and grids with no columns or rows.
            If e.RowIndex >= 0 AndAlso grd IsNot Nothing AndAlso grd.ColumnCount > 0 AndAlso grd.RowCount > 0 Then

                If Not UtilDouble.NumLeer(grd("Zugewiesen", e.RowIndex).Value) AndAlso _
                   UtilDouble.NumLeer(grd("MengeBestellt", e.RowIndex).Value) Then
                    e.CellStyle.BackColor = ColorTranslator.FromWin32(RGB(191, 242, 200))
                    e.CellStyle.SelectionBackColor = Color.MediumSeaGreen
                ElseIf UtilDouble.NumLeer(grd("Zugewiesen", e.RowIndex).Value) AndAlso _
                       Not UtilDouble.NumLeer(grd("MengeBestellt", e.RowIndex).Value) Then
                    e.CellStyle.BackColor = ColorTranslator.FromWin32(RGB(255, 166, 166))
                    e.CellStyle.SelectionBackColor = Color.Red
                ElseIf UtilDouble.NZ(grd("Zugewiesen", e.RowIndex).Value) < UtilDouble.NZ(grd("MengeBestellt", e.RowIndex).Value) Then
                    e.CellStyle.BackColor = Color.Orange
                    e.CellStyle.SelectionBackColor = Color.LightGray
                Else
                    e.CellStyle.BackColor = Color.Transparent
                    e.CellStyle.SelectionBackColor = Color.LightGray
                End If

            End If
        Catch ex As Exception
            ' Shows the error in a message box instead of letting it escape the paint event, which
            ' can be raised for every painted cell.
            MsgBox("Grid Farbe:" & ex.ToString)
        End Try
    End Sub

#Region " Properies "
    ''' <summary>
    ''' Enthält oder legt das Artikel Objekt fest.
    ''' </summary>
    Public Property Artikel() As Artikel Implements IArtikelDetailForm.Artikel
        Get
            Return m_Artikel
        End Get
        Set(ByVal Value As Artikel)
            m_Artikel = Value
        End Set
    End Property
#End Region

#Region "IArtikelDetailForm"

    Public Sub ShowArtikel(ByVal nArtikel As Belletra.Artikel.Artikel) Implements IArtikelDetailForm.ShowArtikel
        ' Edits are written back only when the main form is in edit or create mode and the
        ' incoming article has the same ArtikelIdent. A Nothing argument keeps the current
        ' article.
        If m_Artikel IsNot Nothing AndAlso nArtikel IsNot Nothing AndAlso _
           (m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = ArtikeluebersichtStatus.Anlegen) AndAlso _
            nArtikel.ArtikelIdent = m_Artikel.ArtikelIdent Then
            SetDataChangesToMain()
        End If
        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If
    End Sub

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
    End Sub

    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain
        ' Commits pending binding edits before the article object is handed back as the main
        ' form's current article.
        m_MainForm.bsArt.EndEdit()
        m_MainForm.ArtikelCurrentArtikel = m_Artikel
    End Sub

    ''' <summary>
    ''' Zeigt den Baum Knoten "Details" an.
    ''' </summary>
    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectAnlegenNode(ArtikelBaum.ArtikelDetail.Details)
        End If
    End Sub

    ''' <summary>
    ''' Zeigt den Baum Knoten "BestellNr" an.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectAnlegenNode(ArtikelBaum.ArtikelDetail.BestellNr)
        End If
    End Sub


    Public Property SqlRe As Quatero.Basis.Datenbank.SqlConnectResult Implements IArtikelDetailForm.SqlRe

#End Region
End Class
