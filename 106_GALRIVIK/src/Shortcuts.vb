''' <summary>
''' Overview of the keys of the search window (F1).
''' </summary>
Public Class Shortcuts
    Inherits LightForm

    ''' <summary>
    ''' Monospaced, so the key column, padded with spaces, lines up with the descriptions.
    ''' </summary>
    Private ReadOnly lblTasten As New Label With {.Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}

    Public Sub New()
        Me.Text = "Tastenkürzel"
        Me.ClientSize = New Size(420, 360)
        ' The lines are joined with CR LF, so the label shows one key per line.
        lblTasten.Text = String.Join(vbCrLf, {
            "F1          Diese Übersicht",
            "F4          Warenkorb exportieren",
            "F5          Artikel exportieren (mit Menge)",
            "F7          Bestellen (externes Bestellprogramm)",
            "F10         Bestellmodul öffnen",
            "Strg+E      Artikel exportieren",
            "Alt+E       Artikel exportieren (mit Menge)",
            "Alt+S       Suchfeld",
            "Alt+F       Erstes Filterfeld",
            "Alt+A       Filter Autor",
            "Alt+T       Filter Titel",
            "Alt+V       Filter Verlag",
            "Alt+R       Filter Reihe",
            "Alt+I       Filter ISBN",
            "Alt+P       Artikeldetails drucken",
            "Alt+O       Artikelumsätze anzeigen",
            "Alt+N/W     Notizzettel / Warenkorb einblenden",
            "+ / -       Bestellmenge im Warenkorb ändern",
            "Esc         Suche anhalten"})
        ' The label fills the whole 420 by 360 client area and carries the only content of the
        ' window.
        Me.Controls.Add(lblTasten)
    End Sub

End Class
