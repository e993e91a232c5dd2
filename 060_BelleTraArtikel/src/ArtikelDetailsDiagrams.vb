' Shows an article's sales quantities as a chart in one of the article detail panels. Each load
' reads the panel's selected statistic from the combo box, builds a query over the article's
' sales-figure row and binds the result to the chart's "Series1". The constructor stores the
' article and the main form. ShowArtikel, RefreshAfterCancel and the start button all lead to
' loadDaten, while the previous and next buttons only move the selection in the main form's
' article tree.
Imports System.Windows.Forms.DataVisualization.Charting
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports BelleTra.Artikel.Allgemein

Public Class ArtikelDetailsDiagrams
    Implements IArtikelDetailForm

    Private Enum UmsatzArt
        AlleArtikel = 1
        Reservierungen
        Lager
    End Enum

    Private m_Artikel As Artikel
    Private m_MainForm As ArtikelMain
    Private m_SqlRe As SqlConnectResult
    ''' <summary>
    ''' Holds the table from the last successful query, which stays the chart's data source until a
    ''' later query returns rows.
    ''' </summary>
    Private m_SQLDaten As DataTable

    Sub New(nArtikel As Artikel, nMainForm As ArtikelMain)
        InitializeComponent()

        EvrovanFormAutoBackColorEnabled = False
        EvrovanFormControlsEnabledSetzen = True
        EvrovanFormMouseDownEnabled = True

        Me.BackColor = Color.Transparent


        ' These controls are added to the base form's exclusion list for its control-enabling
        ' option, so the navigation, start and selection controls are treated apart from the
        ' others.
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cmd_Start)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(cmb_StatistikAuswahl)
        EvrovanFormTabWithEnterExcludeControls.Add(btnNext)


        m_Artikel = nArtikel
        m_MainForm = nMainForm

        ' Index 2 makes quarterly figures the statistic shown on the first load.
        cmb_StatistikAuswahl.SelectedIndex = 2
    End Sub

    Private Sub ArtikelDetailsBestellNr_Load(sender As Object, e As EventArgs)
        ShowArtikel()
    End Sub

    Private Sub ArtikelDetailsDiagrams_FormClosed(sender As Object, e As FormClosedEventArgs)
        SetDataChangesToMain()
    End Sub

    Private Sub ShowArtikel()
        ShowArtikel(Nothing)
    End Sub

    ''' <summary>
    ''' Passing Nothing keeps the current article and only reloads the chart, which is how the
    ''' parameterless overload and RefreshAfterCancel use it.
    ''' </summary>
    Public Sub ShowArtikel(nArtikel As Artikel) Implements IArtikelDetailForm.ShowArtikel
        If nArtikel IsNot Nothing Then
            m_Artikel = nArtikel
        End If

        loadDaten()
    End Sub


    Public Sub SetDataChangesToMain() Implements IArtikelDetailForm.SetDataChangesToMain

    End Sub

    Public Sub RefreshAfterCancel() Implements IArtikelDetailForm.RefreshAfterCancel
        ShowArtikel()
    End Sub

    Public Property Artikel() As Artikel Implements IArtikelDetailForm.Artikel
        Get
            Return m_Artikel
        End Get
        Set(value As Artikel)
            m_Artikel = value
        End Set
    End Property

    Public Property SqlRe() As SqlConnectResult Implements IArtikelDetailForm.SqlRe
        Get
            Return m_SqlRe
        End Get
        Set(value As SqlConnectResult)
            m_SqlRe = value
        End Set
    End Property

    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        ' Both the main form and its tree are checked, so the button does nothing while either is
        ' missing.
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectPrevNote()
        End If
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.ArtikelBaum IsNot Nothing Then
            m_MainForm.ArtikelBaum.SelectNextNote()
        End If
    End Sub

    Private Sub cmd_Start_Click(sender As Object, e As EventArgs) Handles cmd_Start.Click
        loadDaten()
    End Sub

    Private Sub loadDaten()
        Dim strSQL As String = ""


        ' The same WHERE clause is appended to every SELECT, so each of the five unioned rows
        ' reads columns from this one article's record.
        Dim strType As String = " FROM Artikel_UmsatzZahlen WHERE ArtikelIdent=" & m_Artikel.ArtikelIdent


        Select Case cmb_StatistikAuswahl.SelectedIndex
            ' Index 0 clears the chart and returns before any query runs.
            Case 0
                chart.DataSource = Nothing
                Exit Sub

            Case 1  ' Umsatz nach Wochen
                ' Each row adds a W column to its R_ counterpart, with nulls counted as 0, for
                ' example WStueck_0 = 3 and R_WStueck_0 null gives 3 for 'Aktuelle Woche'. The
                ' five distinct Name labels keep UNION from merging rows with equal values.
                strSQL = "SELECT 'Aktuelle Woche' as Name, isnull(WStueck_0,0) + isnull(R_WStueck_0,0) as Wert" & strType & _
                " UNION SELECT 'Woche1' as Name, isnull(WStueck_1,0) + isnull(R_WStueck_1,0) as Wert" & strType & _
                " UNION SELECT 'Woche2' as Name, isnull(WStueck_2,0) + isnull(R_WStueck_2,0) as Wert" & strType & _
                " UNION SELECT 'Woche3' as Name, isnull(WStueck_3,0) + isnull(R_WStueck_3,0) as Wert" & strType & _
                " UNION SELECT 'Woche4' as Name, isnull(WStueck_4,0) + isnull(R_WStueck_4,0) as Wert" & strType

                ' The chart takes its category labels from Name and its bar heights from Wert, the
                ' two aliases used by the query.
                chart.Series("Series1").XValueMember = "Name"
                chart.Series("Series1").YValueMembers = "Wert"

            Case 2  ' Umsatz nach Quartal
                ' Built the same way as the weekly query, but from the Stueck_0 to Stueck_4 and
                ' R_Stueck_ columns.
                strSQL = "SELECT 'Aktuelles Quartal' as Name, isnull(Stueck_0,0) + isnull(R_Stueck_0,0) as Wert" & strType & _
                 " UNION SELECT 'Quartal1' as Name, isnull(Stueck_1,0) + isnull(R_Stueck_1,0) as Wert" & strType & _
                 " UNION SELECT 'Quartal2' as Name, isnull(Stueck_2,0) + isnull(R_Stueck_2,0) as Wert" & strType & _
                 " UNION SELECT 'Quartal3' as Name, isnull(Stueck_3,0) + isnull(R_Stueck_3,0) as Wert" & strType & _
                 " UNION SELECT 'Quartal4' as Name, isnull(Stueck_4,0) + isnull(R_Stueck_4,0) as Wert" & strType

                chart.Series("Series1").XValueMember = "Name"
                chart.Series("Series1").YValueMembers = "Wert"

        End Select

        m_SQLDaten = ArtikelConnect.SqlConnector.GetData(strSQL, False)
        ' When the result is Nothing or has no rows, the chart keeps whatever it showed before.
        If m_SQLDaten IsNot Nothing AndAlso m_SQLDaten.Rows.Count > 0 Then
            chart.DataSource = m_SQLDaten
            chart.DataBind()
        End If

    End Sub

End Class
