' Shows a supplier's orders in two linked grids: order headers for the address's supplier number
' and the positions of the order the user is on. Loading the form runs ShowAdresse, which fills
' the header grid through grdKopfSetzen; that step selects the first row and loads its positions
' through grdElementeSetzen. Entering another header row stores its Vorgang value in
' m_VorgangNummer and reloads the positions, so that field is the link between the two grids.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Belletra.Basis.BelletraLogdateiFunktionen
Imports BelleTra.Adressen.Allgemein

Public Class AdrDetailsLieferantBestellungen
    Inherits EvrovanForm
    Implements IAdrDetailForm

#Region "Membervar"
    ''' <summary>
    ''' Its Nummer is used as LieferantNr in the header query; ShowAdresse replaces it only when
    ''' given a non-null address.
    ''' </summary>
    Private m_Adresse As Adresse
    ''' <summary>
    ''' Header loading is skipped while the main form's bsAdr has no data source.
    ''' </summary>
    Private m_MainForm As AdrMain
    Private m_SqlBestKopf As SqlConnectResult
    Private m_SqlBestPos As SqlConnectResult
    ''' <summary>
    ''' Set from the Vorgang cell of the entered header row and read by grdElementeSetzen to select
    ''' the positions.
    ''' </summary>
    Private m_VorgangNummer As String

#End Region

#Region "Konstruktor"
    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)

        InitializeComponent()
        m_Adresse = nAdresse
        m_MainForm = nMainForm

        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnPrev)
        Me.EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(Me.btnNext)

    End Sub
#End Region

#Region "Loads"
    ''' <summary>
    ''' ShowAdresse without an argument keeps the address passed to the constructor.
    ''' </summary>
    Private Sub AdrDetailsLieferantBestellungen_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFormular()
        ShowAdresse()
    End Sub

    Private Sub LoadFormular()

    End Sub

#End Region
#Region "Adresse anzeigen"

    Private Sub ShowAdresse()
        ShowAdresse(Nothing)
    End Sub
#End Region

#Region "IAdrDetailForm"
    ''' <summary>
    ''' The setter ignores the value, so the shown address changes only through ShowAdresse.
    ''' </summary>
    Property Adresse As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(value As Adresse)
        End Set
    End Property

    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel


    End Sub

    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain

    End Sub

    Public Sub ShowAdresse(nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse

        ' Nothing means reload for the address already stored.
        If nAdresse IsNot Nothing Then
            Me.m_Adresse = nAdresse
        End If

        'Alles was mehrfach neu geladen werden kann

        'hier sollten die Kopfdaten sichtbar gemacht werden
        grdKopfSetzen()

    End Sub

    Private Sub grdKopfSetzen()

        If Me.m_MainForm.bsAdr.DataSource Is Nothing Then
            Exit Sub
        End If

        Dim m_Sql As String

        m_Sql = "SELECT al.VorgangNr,  al.BestellDatum, al.Status, al.LieferscheinNr, al.RechnungNr, al.LieferDatum, al.Bezahlt, "

        ' Each order gets the largest Wert of its SonstDaten rows, with Art 2 giving MA_Bestellt
        ' and Art 1 giving MA_Wareneingang; isnull supplies a fallback when no such row exists.
        m_Sql += "isnull((SELECT Max(Cast (Wert as nvarchar(1000))) FROM Artikel_LieferantBestellungen_SonstDaten where VorgangNr= al.VorgangNr and Art = 2 ), '') as MA_Bestellt,"

        m_Sql += "isnull((SELECT Max(Cast (Wert as nvarchar(1000))) FROM Artikel_LieferantBestellungen_SonstDaten where VorgangNr= al.VorgangNr and Art = 1 ), '') as MA_Wareneingang "

        m_Sql += "FROM Artikel_LieferantBestellungen as al "
        ' Keeps statuses AO, BE and XX, plus any two-character status starting with L, such as LA.
        m_Sql += "WHERE al.LieferantNr=" & m_Adresse.Nummer & " AND (al.Status = 'AO' OR al.Status = 'BE' OR al.Status LIKE 'L_' OR al.Status = 'XX')"

        Try
            m_SqlBestKopf = AdrConnect.SqlConnector.GetDataEdit(m_Sql)

            If m_SqlBestKopf IsNot Nothing Then

                ' Clearing the data source before assigning the new table makes the binding source
                ' rebind even if the same table object comes back.
                bsBestellungenKopf.DataSource = Nothing
                bsBestellungenKopf.DataSource = m_SqlBestKopf.DataTable
                bNavBestellungen.BindingSource = bsBestellungenKopf

                ' Only designer columns appear, so the grid must define columns named Vorgang and
                ' Bezahlt for the later lookups.
                grdBestellungen.AutoGenerateColumns = False
                grdBestellungen.DataSource = Nothing
                grdBestellungen.DataSource = bsBestellungenKopf

                If m_SqlBestKopf.DataTable IsNot Nothing AndAlso m_SqlBestKopf.DataTable.Rows.Count > 0 Then

                    'Evtl. einmal sortieren
                    grdBestellungen.Sort(grdBestellungen.Columns("Vorgang"), System.ComponentModel.ListSortDirection.Descending)

                    ' After the descending sort, row 0 holds the greatest Vorgang value; that
                    ' order's positions are loaded next.
                    grdBestellungen.Rows(0).Selected = True

                    grdElementeSetzen()

                Else
                    ' When the supplier has no matching orders, the positions grid is emptied
                    ' instead of showing the previous supplier's lines.
                    grdPositionen.DataSource = Nothing
                End If
                grdBestellungen.ReadOnly = True
                ' Bezahlt is the only editable column of the header grid.
                grdBestellungen.Columns("Bezahlt").ReadOnly = False
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub grdElementeSetzen()


        ' An empty or non-numeric order number becomes -99999999, so the WHERE clause always gets
        ' a numeric literal: "12A" fails TryParse and gives VorgangNr=-99999999.
        If m_VorgangNummer = "" Then
            m_VorgangNummer = "-99999999"
        End If
        Dim vorgangNr As Long
        If Not Long.TryParse(m_VorgangNummer, vorgangNr) Then
            vorgangNr = -99999999
        End If
        Dim m_Sql As String

        ' Rabatt is multiplied by 100 for display, so a stored 0.15 shows as 15.
        m_Sql += "SELECT AL.LfdNr, AL.Menge as BestellMenge, AL.MengeZugewiesen, AL.MengeRemittiert, AL.Vormerken, A.ISBN, A.Matchcode, AL.Abholername, AL.EinzelPreis, (AL.Rabatt *100) as Rabatt "

        m_Sql += "FROM Artikel_LieferantBestellungen_Details as AL INNER JOIN Artikel as A ON AL.Artikelident = a.Artikelident"


        ' Positions with a quantity of zero or less are left out, and the invariant culture keeps
        ' the number free of group separators.
        m_Sql += " WHERE AL.Menge > 0 AND AL.VorgangNr=" & vorgangNr.ToString(System.Globalization.CultureInfo.InvariantCulture)

        Try
            m_SqlBestPos = AdrConnect.SqlConnector.GetDataEdit(m_Sql)

            bsBestellungenPos.DataSource = Nothing
            bsBestellungenPos.DataSource = m_SqlBestPos.DataTable
            bNavPositionen.BindingSource = bsBestellungenPos

            grdPositionen.AutoGenerateColumns = False
            grdPositionen.DataSource = Nothing
            grdPositionen.DataSource = bsBestellungenPos

            If m_SqlBestPos.DataTable IsNot Nothing AndAlso m_SqlBestPos.DataTable.Rows.Count > 0 Then

            End If
            grdPositionen.ReadOnly = True
        Catch ex As Exception

        End Try

    End Sub


    Private Sub grdBestellungen_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grdBestellungen.RowEnter
        If grdBestellungen.RowCount > 0 Then
            Try

                ' The entered row's Vorgang cell is passed through UtilString.NZ before it becomes
                ' the current order number.
                m_VorgangNummer = UtilString.NZ(grdBestellungen.Rows(e.RowIndex).Cells("Vorgang").Value)
                grdElementeSetzen()
            Catch ex As Exception
            End Try
        End If
    End Sub

#End Region

    Private Sub SetControlStatus()
        btnNext.Visible = btnEnabledStatus.Enabled
        btnPrev.Visible = btnPrev.Enabled
    End Sub

    'Implementierung von IAdrDetailForm
    Public Property SqlRe As SqlConnectResult Implements IAdrDetailForm.SqlRe
        Get
            ' This form supplies no result set through the interface, and assigned values are
            ' discarded.
            Return Nothing
        End Get
        Set(value As SqlConnectResult)

        End Set
    End Property
End Class
