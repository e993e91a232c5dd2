''' <summary>
''' Shows the most recently imported articles in a read-only grid and lets the user pick one, open
''' one, or clear the history. Every load first trims L_SQL_LetzteImportierteArtikel to its 50
''' newest IDs. It then joins that table with Artikel, filtered by the current ProgID unless the
''' all-computers toggle is on. Both constructors run init, which stores the mode and parent, loads
''' the data and centers the form over the parent. Deleting, clearing and toggling each end with
''' LoadData, so the grid follows every change to the table.
''' </summary>
Public Class ArtikelImportHistory


#Region "Variablen"

    Private m_Parent As Form
    ''' <summary>
    ''' False shows only rows whose ProgID matches this computer, and True shows rows from every
    ''' computer.
    ''' </summary>
    Private m_AlleAnzeigen As Boolean

#End Region

#Region "Properties"


    ''' <summary>
    ''' Set only by a double-click when the form is not in takeover mode, so the caller can read it
    ''' after the form closes; it stays Nothing otherwise.
    ''' </summary>
    Public Property SelektierterArtikel As Allgemein.ArtikelBase

    ''' <summary>
    ''' Names the mode a click will switch to, so the text is the opposite of the current
    ''' m_AlleAnzeigen.
    ''' </summary>
    Private ReadOnly Property AlleAnzeigenText() As String
        Get
            If (m_AlleAnzeigen = True) Then
                Return "Import-Historie dieses Rechners anzeigen"
            Else
                Return "Import-Historie aller Rechner anzeigen"
            End If
        End Get
    End Property

#End Region

#Region "Methoden"

    ''' <summary>
    ''' Erstellt eine Instans Eines ArtikelImportHistoryForms
    ''' </summary>
    ''' <param name="ParentForm">ParentForm für Lokalisierung </param>
    Sub New(ParentForm As Form)

        InitializeComponent()

        Call init(ParentForm, False)
    End Sub

    Private Sub init(ParentForm As Form, übernahmeModus As Boolean)

        _übernahmeModus = übernahmeModus

        m_Parent = ParentForm

        Call LoadData()

        ' Runs after InitializeComponent, so Me.Width and Me.Height already hold the designer size
        ' used for centering.
        Call setPosition()

        Me.cmdAlleAnzeigen.Text = Me.AlleAnzeigenText
    End Sub

    Private _übernahmeModus As Boolean = False

    ''' <summary>
    ''' Erstellt eine Instans Eines ArtikelImportHistoryForms
    ''' </summary>
    ''' <param name="ParentForm">ParentForm für Lokalisierung </param>
    Sub New(ParentForm As Form, übernahmeModus As Boolean)

        InitializeComponent()

        init(ParentForm, übernahmeModus)
    End Sub

    ''' <summary>
    ''' löscht die Daten des anzeigenden Modus
    ''' </summary>
    Private Sub DeleteData()

        If (m_AlleAnzeigen = True) Then
            Dim result As Quatero.Basis.Forms.EvrovanMsgBoxResult = Quatero.Basis.Forms.EvrovanMsgBox.Show("Soll wirklich die Importhistorie ALLER Benutzer gelöscht werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo)
            If (result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes) Then
                Allgemein.ArtikelConnect.SqlConnector.RunSql("DELETE FROM dbo.L_SQL_LetzteImportierteArtikel", True, True, 30)
            End If
        Else
            ' Doubling single quotes keeps the ProgID inside the SQL string literal.
            Allgemein.ArtikelConnect.SqlConnector.RunSql("DELETE FROM dbo.L_SQL_LetzteImportierteArtikel where ProgID='" & Replace(Belletra.Basis.Variables.GlobalVar.ProgID, "'", "''") & "'", True, True, 30)
        End If

        Call LoadData()
    End Sub

    ''' <summary>
    ''' Lädt die Daten in das Grid
    ''' </summary>
    Public Sub LoadData()

        'überschüssige Daten löschen
        Allgemein.ArtikelConnect.SqlConnector.RunSql("DELETE FROM dbo.L_SQL_LetzteImportierteArtikel
                                            WHERE  ID NOT IN 
                                            ( 
                                                SELECT TOP ( 50 ) ID
                                                FROM    dbo.L_SQL_LetzteImportierteArtikel
                                                ORDER BY ID DESC 
                                            )", True, True, 30)

        Dim adoRst As DataTable
        If (m_AlleAnzeigen = True) Then
            adoRst = Allgemein.ArtikelConnect.SqlConnector.GetData("SELECT a.Artikelident, a.ISBN, a.Matchcode, a.VK, a.Bestand FROM Artikel as a
                                                                  INNER JOIN L_SQL_LetzteImportierteArtikel as l ON a.Artikelident =l.Artikelident ORDER BY ID DESC", False)
        Else
            adoRst = Allgemein.ArtikelConnect.SqlConnector.GetData("SELECT a.Artikelident, a.ISBN, a.Matchcode, a.VK, a.Bestand FROM Artikel as a
                                                                  INNER JOIN L_SQL_LetzteImportierteArtikel as l ON a.Artikelident =l.Artikelident WHERE l.ProgID='" & Replace(Belletra.Basis.Variables.GlobalVar.ProgID, "'", "''") & "' ORDER BY ID DESC", False)
        End If

        ' Without this the grid would add a column for every selected field instead of only the
        ' designer-defined ones, which must include one named Artikelident.
        Me.grdArtikel.AutoGenerateColumns = False
        Me.grdArtikel.DataSource = adoRst
        Me.grdArtikel.ReadOnly = True
    End Sub

    Private Sub Clear()
        Allgemein.ArtikelConnect.SqlConnector.RunSql("DELETE FROM dbo.L_SQL_LetzteImportierteArtikel", True, True, 30)

        Call LoadData()
    End Sub

    Private Sub setPosition()
        If (Not m_Parent Is Nothing) Then
            ' Example: parent at X=100 with width 800 and this form 400 wide gives 100 + 400 - 200
            ' = 300.
            Me.Location = New System.Drawing.Point(CInt((m_Parent.Location.X + m_Parent.Width / 2) - Me.Width / 2), CInt((m_Parent.Location.Y + m_Parent.Height / 2) - Me.Height / 2))
        End If
    End Sub

#End Region

#Region "Ereignismethoden"

    Private Sub grdArtikel_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdArtikel.MouseDoubleClick
        If Me.grdArtikel.SelectedRows.Count = 0 Then Exit Sub

        ' Reads the first selected row, so the grid must keep an Artikelident column even if it is
        ' hidden.
        Dim lngArtikelident As Long = CLng(Me.grdArtikel.SelectedRows(0).Cells("Artikelident").Value)

        If (_übernahmeModus) Then
            ArtikelConnect.ShowArtikel(lngArtikelident, False, 0L)
        Else
            Dim Art As New Allgemein.ArtikelBase(lngArtikelident)
            Art.Nachlesen(False)
            Me.SelektierterArtikel = Art
        End If

        Me.Close()
    End Sub

    Private Sub cmd_Löschen_Click(sender As System.Object, e As System.EventArgs) Handles cmd_Löschen.Click
        Call DeleteData()
    End Sub

    Private Sub ArtikelImportHistory_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        ' Escape deletes the whole history for every computer without asking, unlike DeleteData.
        If e.KeyCode = Keys.Escape Then Call Clear()
    End Sub

    Private Sub cmdAlleAnzeigen_Click(sender As System.Object, e As System.EventArgs) Handles cmdAlleAnzeigen.Click
        ' Flips the filter, then updates the button text and reloads the grid to match.
        m_AlleAnzeigen = Not (m_AlleAnzeigen)
        Me.cmdAlleAnzeigen.Text = Me.AlleAnzeigenText
        Call LoadData()
    End Sub

#End Region

End Class
