' Shows the distinct fixed-price agreements from Mareon_FestpreisAbschlagsListe in grdFPA and, for
' the selected agreement, its discount tiers (Typ 'A') in grdAbschlag and surcharge tiers (Typ
' 'Z') in grdZuschlag. The Init flag is True from construction until the end of Load, so selection
' events raised while grdFPA is built and filled do not reload the tiers. Load therefore calls the
' tier loader once itself, and later user selections reload it through SelectionChanged.
Imports System.Windows.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

Public Class MareonZuAbschläge


    Sub New()

        ' Set before InitializeComponent so SelectionChanged events raised during designer setup
        ' are ignored.
        Init = True

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


    Private Sub MareonZuAbschläge_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadFestpreisabkommen()
        ' Cleared only after the first explicit load, so later user selections reload the tiers.
        Init = False
    End Sub


    Private Sub MareonZuAbschläge_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub MareonZuAbschläge_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

    End Sub


    ''' <summary>
    ''' Lädt das Festpreisabkommenauswahl 
    ''' Wählt das Festpreisabkommen aus und durch das Weitere Laden Abschlag/Zuschlag 
    ''' </summary>
    Private Sub LoadFestpreisabkommen()
        grdFPA.DataSource = MareonConnect.SqlConnector.GetData("SELECT DISTINCT [UNR] As Hauptunternehmen, [SubUNR] As UnternehmensNr, [FestPreisabkommen] FROM [Mareon_FestpreisAbschlagsListe]")

        ' Init is still True here, so the resulting SelectionChanged is skipped and the tiers are
        ' loaded explicitly on the next line.
        grdFPA.SelectRow(0)
        LoadAbschlagZuschlag()
    End Sub

    ''' <summary>
    ''' Ladet Abschlag und Zuschlag für diesesFestpreisabkommen
    ''' </summary>
    Private Sub LoadAbschlagZuschlag()
        If grdFPA.SelectedRows.Count > 0 Then

            ' Doubling single quotes lets each value sit inside the quoted SQL literals built
            ' below.
            Dim Hauptunternehmen As String = Replace(UtilString.NZ(grdFPA.SelectedRows(0).Cells("Hauptunternehmen").Value), "'", "''")
            Dim UnternehmensNr As String = Replace(UtilString.NZ(grdFPA.SelectedRows(0).Cells("UnternehmensNr").Value), "'", "''")
            Dim FestPreis As String = Replace(UtilString.NZ(grdFPA.SelectedRows(0).Cells("FestPreisabkommen").Value), "'", "''")

            ' Betrag is divided by 100 for the "P" format, e.g. a stored 5 becomes 0.05 and shows
            ' as a 5 percent discount.
            grdAbschlag.DataSource = MareonConnect.SqlConnector.GetData("SELECT Limit As [ab_EUR], Betrag / 100 As Abschlag " _
                                                                      & " FROM Mareon_FestpreisAbschlagsListe " _
                                                                      & "WHERE Typ='A' " _
                                                                      & " AND UNR='" & Hauptunternehmen & "' AND SubUNR='" & UnternehmensNr & "' AND FestPreisabkommen='" & FestPreis & "'")
            grdAbschlag.SetColumnFormat("ab_EUR", EvrovanDataGridViewColumnFormat.Betrag)
            grdAbschlag.Columns("Abschlag").DefaultCellStyle.Format = "P"
            ' Descending order lists the highest threshold first.
            grdAbschlag.Sort(grdAbschlag.Columns("ab_EUR"), System.ComponentModel.ListSortDirection.Descending)

            ' Unlike the discount, Betrag is kept as an amount and formatted as money, not as a
            ' percentage.
            grdZuschlag.DataSource = MareonConnect.SqlConnector.GetData("SELECT Limit As [bis_EUR], Betrag As Zuschlag " _
                                                                      & " FROM Mareon_FestpreisAbschlagsListe " _
                                                                      & "WHERE Typ='Z' " _
                                                                      & " AND UNR='" & Hauptunternehmen & "' AND SubUNR='" & UnternehmensNr & "' AND FestPreisabkommen='" & FestPreis & "'")
            grdZuschlag.SetColumnFormat("bis_EUR", EvrovanDataGridViewColumnFormat.Betrag)
            grdZuschlag.SetColumnFormat("Zuschlag", EvrovanDataGridViewColumnFormat.Betrag)
            grdZuschlag.Sort(grdZuschlag.Columns("bis_EUR"), System.ComponentModel.ListSortDirection.Descending)
        End If
    End Sub

    Dim Init As Boolean = False
    Private Sub grdFPA_SelectionChanged(sender As Object, e As EventArgs) Handles grdFPA.SelectionChanged
        If Not Init Then
            LoadAbschlagZuschlag()
        End If

    End Sub

    Private Sub btnSchließen_Click(sender As Object, e As EventArgs) Handles btnSchließen.Click
        Me.Close()
    End Sub
End Class
