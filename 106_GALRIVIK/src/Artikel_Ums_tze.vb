' Shows the sales of one article given by ISBN. The public constructor looks up the article ident
' for the ISBN. LoadData then fills the grid from the query picked in the combo box and adds up
' the "Gesamt" column. The reload button repeats LoadData with the current selection.
Imports Quatero.Basis

Public Class Artikel_Umsätze
    Private strISBN As String
    Private Artikelident As Long
    Private objUtil As New clsUtils

    ''' <summary>
    ''' Private, so the form can only be created with an ISBN.
    ''' </summary>
    Private Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal ISBN As String)
        Me.New()
        Me.strISBN = ISBN
        Me.lbl_ISBN.Text = Me.strISBN
        ' Set before LoadData runs, so the first load takes case 0.
        Me.cmb_Umsatz.SelectedIndex = 0
        Me.Artikelident = ObjectHandler.LiBraSSQL.getArtikelident(ISBN)
        Me.lbl_Artikelident.Text = Me.Artikelident.ToString
        LoadData()
    End Sub

    Private Sub LoadData()
        ' An ident of 0 makes the form close before any query runs.
        If Me.Artikelident = 0 Then
            objUtil.showPushInfo("Es wurde kein Artikel mit dieser ISBN in Ihrem Sortiment gefunden, Aktion wird abgebrochen", 10)
            Me.Close()
            Exit Sub
        End If
        Me.grdUmsätze.AutoGenerateColumns = True
        Try
            Select Case Me.cmb_Umsatz.SelectedIndex
                Case 0
                    Me.grdUmsätze.DataSource = ObjectHandler.LiBraSSQL.getKassenumsätze(Me.Artikelident)
                Case 1
                    Me.grdUmsätze.DataSource = ObjectHandler.LiBraSSQL.getRechnungsumsätze(Me.Artikelident)
                Case 2
                    Me.grdUmsätze.DataSource = ObjectHandler.LiBraSSQL.getBestellungen(Me.Artikelident)
            End Select
        Catch ex As Exception
            objUtil.showPushInfo("Fehler beim Abruf der Daten, bitte Logüberprüfen.", 10)
            LogDB.LogEintrag(LOGMODUL.SQL, "Fehler beim Abruf der Umsatzdaten. Erro: " & ex.Message)
        End Try
        Me.bsUmsätze.DataSource = Me.grdUmsätze.DataSource
        Me.bNavPositionen.BindingSource = Me.bsUmsätze
        Dim dblSum As Double = 0.0
        If Me.grdUmsätze.DataSource IsNot Nothing Then
            ' Each row's "Gesamt" value is added, so two rows of 10.5 and 4.5 show a total of 15.
            For I As Integer = 0 To CType(Me.grdUmsätze.DataSource, DataTable).Rows.Count - 1
                dblSum += CType(Me.grdUmsätze.DataSource, DataTable).Rows(I)("Gesamt")
            Next
        End If
        Me.lbl_GesamtBetragValue.Text = Format(dblSum, "0.00 €")
    End Sub

    Private Sub cmd_LoadData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_LoadData.Click
        LoadData()
    End Sub
End Class
