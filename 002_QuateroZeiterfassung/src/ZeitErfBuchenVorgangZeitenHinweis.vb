''' <summary>
''' Shows a modal hint dialog with a title, the calculated hours and the hours booked so far, all
''' taken from a plain data holder. The title prefix depends on the holder's kind code: "P" gives a
''' project label, "R" a process label, and any other value a combined label. Both hour values are
''' formatted to two decimals, so 7.5 displays as "7.50 Stunden". The constructor fills the labels
''' and then calls ShowDialog itself, so creating the form blocks until OK closes it.
''' </summary>
Public Class ZeitErfBuchenVorgangZeitenHinweis
    Sub New(ByVal auftragKalkuliert As clsZeitErfBuchenVorgangZeitenHinweis)
        MyBase.New
        InitializeComponent()
        Dim strTitel As String = ""
        Dim strKalkZeit As String = ""
        Dim strGebZeit As String = ""
        If auftragKalkuliert.VorgangsArt = "P" Then
            strTitel = "Projekt: " & auftragKalkuliert.VorgangsNr
        ElseIf auftragKalkuliert.VorgangsArt = "R" Then
            strTitel = "Vorgang: " & auftragKalkuliert.VorgangsNr
        Else
            strTitel = "Projekt/Vorgang: " & auftragKalkuliert.VorgangsNr
        End If
        strKalkZeit = Format(auftragKalkuliert.KalkZeit, "0.00") & " Stunden"
        strGebZeit = Format(auftragKalkuliert.BisGebZeit, "0.00") & " Stunden"
        lblTitel.Text = strTitel
        lblKalkStunden.Text = strKalkZeit
        lblBisGebZeit.Text = strGebZeit
        MyBase.ShowDialog()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class

Public Class clsZeitErfBuchenVorgangZeitenHinweis
    Sub New()
    End Sub
    Public Property VorgangsArt As String
    Public Property VorgangsNr As String
    Public Property KalkZeit As Double
    Public Property BisGebZeit As Double
    ''' <summary>The booked time the hint belongs to (Datum, Art, VorgangsNummer, KST).</summary>
    Public Property ZeitRow As DataRow
End Class
