' Builds a borderless form whose grid holds one row per criterion (caption, Von box, Bis box);
' each row is registered by Zeile under a key, and the constructor flags decide which rows exist.
' Wert reads a box by key and index and treats a blank box and a missing row alike as Nothing.
' GetEingrenzText and GetFilter both rest on Wert: the first turns the filled boxes into heading
' text, and the second copies them into a KrediFilter, converting numbers and dates on the way.
Imports Quatero.Basis.Forms

''' <summary>
''' The general selection of the creditors' lists (supplier, invoice, dates, accounts), shown
''' inside the payment and print windows. Each criterion is a Von/Bis pair; an empty field keeps the
''' open default of KrediFilter. MitValuta shows the value-date pair, MitKstUndUST the cost centre,
''' commission and VAT pairs: the print lists read those, the payment selection does not.
''' </summary>
Public Class KrediVerwEingrenzung
    Inherits EvrovanForm

    ''' <summary>
    ''' With three columns, each Zeile call fills exactly one row, because controls added in
    ''' sequence flow from left to right; caption, Von and Bis must stay in that order and count.
    ''' </summary>
    Private ReadOnly m_Tabelle As New TableLayoutPanel
    ''' <summary>
    ''' Maps each key to its boxes, with index 0 for Von and 1 for Bis. Rows left out by the
    ''' constructor flags have no entry, which is how Wert tells a hidden row from an empty one.
    ''' </summary>
    Private ReadOnly m_Felder As New Dictionary(Of String, TextBox())
    Private ReadOnly m_Texte As New Dictionary(Of String, String)

    Public Sub New()
        Me.New(False, False)
    End Sub

    Public Sub New(ByVal MitValuta As Boolean, ByVal MitKstUndUST As Boolean)
        Me.FormBorderStyle = FormBorderStyle.None
        m_Tabelle.Dock = DockStyle.Fill
        m_Tabelle.ColumnCount = 3
        m_Tabelle.AutoScroll = True
        Me.Controls.Add(m_Tabelle)
        ' These keys must match the strings that GetFilter passes to Wert. If a key is spelt
        ' differently there, its boxes are never found and the filter field silently keeps its
        ' default.
        Zeile("LiefNr", "Lieferantennummer")
        Zeile("LiefName", "Lieferantenname")
        Zeile("RechNr", "Rechnungsnummer")
        Zeile("BelegNr", "Belegnummer")
        Zeile("RechDatum", "Rechnungsdatum")
        If MitValuta Then Zeile("ValutaDatum", "Valutadatum")
        Zeile("ZahlDatum", "Zahlungsdatum")
        Zeile("Konto", "Konto")
        Zeile("GegenKonto", "Gegenkonto")
        If MitKstUndUST Then
            Zeile("KST", "Kostenstelle")
            Zeile("Kommission", "Kommission")
            Zeile("UST", "USt-Satz")
        End If
    End Sub

    ''' <summary>
    ''' If Zeile is called twice with the same key, a second row of boxes is added, but the
    ''' dictionaries keep only the later pair, so the first row is shown yet never read.
    ''' </summary>
    Private Sub Zeile(ByVal Name As String, ByVal Text As String)
        Dim Von As New TextBox With {.Name = "txtVon" & Name, .Width = 110}
        Dim Bis As New TextBox With {.Name = "txtBis" & Name, .Width = 110}
        m_Tabelle.Controls.Add(New Label With {.Text = Text, .AutoSize = True, .Anchor = AnchorStyles.Left})
        m_Tabelle.Controls.Add(Von)
        m_Tabelle.Controls.Add(Bis)
        m_Felder(Name) = {Von, Bis}
        m_Texte(Name) = Text
    End Sub

    Public Sub SetBackColor(ByVal FormFarbe As Color, ByVal FeldFarbe As Color)
        Me.BackColor = FormFarbe
        m_Tabelle.BackColor = FormFarbe
        For Each Paar As TextBox() In m_Felder.Values
            Paar(0).BackColor = FeldFarbe
            Paar(1).BackColor = FeldFarbe
        Next
    End Sub

    ''' <summary>The text of a field, or Nothing where the field is empty or not shown.</summary>
    Private Function Wert(ByVal Name As String, ByVal Index As Integer) As String
        If Not m_Felder.ContainsKey(Name) Then Return Nothing
        ' Trim makes a box that holds only spaces count as empty, so it neither narrows the filter
        ' nor appears in the heading.
        Dim s As String = m_Felder(Name)(Index).Text.Trim()
        Return If(s = "", Nothing, s)
    End Function

    ''' <summary>The filled criteria as text for the printed lists' heading, "keine" for none.</summary>
    Public Function GetEingrenzText() As String
        Dim Teile As New List(Of String)
        For Each Name As String In m_Felder.Keys
            Dim Von As String = Wert(Name, 0), Bis As String = Wert(Name, 1)
            If Von Is Nothing AndAlso Bis Is Nothing Then Continue For
            ' Example: Von "1000" with an empty Bis gives "Lieferantennummer von 1000"; adding Bis
            ' "1999" gives "Lieferantennummer von 1000 bis 1999".
            Teile.Add(m_Texte(Name) & If(Von Is Nothing, "", " von " & Von) & If(Bis Is Nothing, "", " bis " & Bis))
        Next
        Return If(Teile.Count = 0, "keine", String.Join(", ", Teile))
    End Function

    Public Function GetFilter() As KrediFilter
        Dim f As New KrediFilter
        Dim s As String
        ' Only a filled box overwrites a KrediFilter field; every empty or hidden box keeps the
        ' default of the new KrediFilter. If the text is not a number, CInt throws
        ' InvalidCastException to the caller.
        s = Wert("LiefNr", 0) : If s IsNot Nothing Then f.VonLiefNr = CInt(s)
        s = Wert("LiefNr", 1) : If s IsNot Nothing Then f.BisLiefNr = CInt(s)
        s = Wert("LiefName", 0) : If s IsNot Nothing Then f.VonLiefName = s
        s = Wert("LiefName", 1) : If s IsNot Nothing Then f.BisLiefName = s
        s = Wert("RechNr", 0) : If s IsNot Nothing Then f.VonRechNr = s
        s = Wert("RechNr", 1) : If s IsNot Nothing Then f.BisRechNr = s
        s = Wert("BelegNr", 0) : If s IsNot Nothing Then f.VonBelegNr = s
        s = Wert("BelegNr", 1) : If s IsNot Nothing Then f.BisBelegNr = s
        ' CDate parses with the current culture and throws InvalidCastException on text it cannot
        ' read as a date.
        s = Wert("RechDatum", 0) : If s IsNot Nothing Then f.VonRechDatum = CDate(s)
        s = Wert("RechDatum", 1) : If s IsNot Nothing Then f.BisRechDatum = CDate(s)
        ' Without MitValuta this key has no row, so Wert returns Nothing and both value dates stay
        ' unset.
        s = Wert("ValutaDatum", 0) : If s IsNot Nothing Then f.VonValutaDatum = CDate(s)
        s = Wert("ValutaDatum", 1) : If s IsNot Nothing Then f.BisValutaDatum = CDate(s)
        s = Wert("ZahlDatum", 0) : If s IsNot Nothing Then f.VonZahlDatum = CDate(s)
        s = Wert("ZahlDatum", 1) : If s IsNot Nothing Then f.BisZahlDatum = CDate(s)
        s = Wert("Konto", 0) : If s IsNot Nothing Then f.VonKonto = s
        s = Wert("Konto", 1) : If s IsNot Nothing Then f.BisKonto = s
        s = Wert("GegenKonto", 0) : If s IsNot Nothing Then f.VonGegenKonto = s
        s = Wert("GegenKonto", 1) : If s IsNot Nothing Then f.BisGegenKonto = s
        s = Wert("KST", 0) : If s IsNot Nothing Then f.VonKST = s
        s = Wert("KST", 1) : If s IsNot Nothing Then f.BisKST = s
        s = Wert("Kommission", 0) : If s IsNot Nothing Then f.VonKommission = s
        s = Wert("Kommission", 1) : If s IsNot Nothing Then f.BisKommission = s
        ' CDbl reads the rate with the current culture's decimal separator.
        s = Wert("UST", 0) : If s IsNot Nothing Then f.VonUST = CDbl(s)
        s = Wert("UST", 1) : If s IsNot Nothing Then f.BisUST = CDbl(s)
        Return f
    End Function

End Class
