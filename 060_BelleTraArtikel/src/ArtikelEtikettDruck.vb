' Reads the label texts when Drucken or Vorschau is pressed, resets the position, and hands a
' PrintDocument either to a preview dialog or straight to the printer. Doc_PrintPage draws labels
' from the shared list and moves m_Position on, and it asks for another page while any remain.
' GetEtiketten and the reset must run before each print, because the page handler depends on both
' pieces of state.
Imports System.Drawing.Printing
Imports Quatero.Basis.Forms

''' <summary>
''' Prints article labels (ISBN, title, price), three across and eight down an A4 page: a number of
''' labels of one article, or one label per entry of the print batch (Artikel_DruckStapel).
''' </summary>
Public Class ArtikelEtikettDruck
    Inherits EvrovanForm

    Public Enum EtikettDruckModus
        Etikett
        EtikettÜberDruckstapel
    End Enum

    ''' <summary>
    ''' Three columns by eight rows gives 24 labels per page.
    ''' </summary>
    Private Const SPALTEN As Integer = 3, ZEILEN As Integer = 8
    Private ReadOnly m_Modus As EtikettDruckModus
    Private ReadOnly m_ArtikelIdent As Long
    Private ReadOnly nudAnzahl As New NumericUpDown With {.Minimum = 1, .Maximum = 999, .Value = 1, .Location = New Point(120, 12)}
    Private m_Etiketten As List(Of String())
    ''' <summary>
    ''' The index of the next label to draw; it carries over from one PrintPage call to the next.
    ''' </summary>
    Private m_Position As Integer

    Public Sub New(ByVal nModus As EtikettDruckModus, ByVal nArtikelIdent As Long)
        m_Modus = nModus
        m_ArtikelIdent = nArtikelIdent
        Text = "Etiketten drucken"
        ClientSize = New Size(300, 90)
        Controls.Add(New Label With {.Text = "Anzahl", .Location = New Point(12, 14), .AutoSize = True})
        Controls.Add(nudAnzahl)
        ' The count applies only to single-article mode; in batch mode each batch row gives one
        ' label.
        nudAnzahl.Enabled = nModus = EtikettDruckModus.Etikett
        Dim btnDrucken As New Button With {.Text = "Drucken", .Location = New Point(12, 50)}
        Dim btnVorschau As New Button With {.Text = "Vorschau", .Location = New Point(100, 50)}
        Dim btnAbbrechen As New Button With {.Text = "Abbrechen", .Location = New Point(188, 50), .DialogResult = DialogResult.Cancel}
        AddHandler btnDrucken.Click, Sub() Drucken(False)
        AddHandler btnVorschau.Click, Sub() Drucken(True)
        Controls.AddRange({btnDrucken, btnVorschau, btnAbbrechen})
        CancelButton = btnAbbrechen
    End Sub

    ''' <summary>The texts of the labels: one entry per label, each ISBN, title, price.</summary>
    Public Function GetEtiketten() As List(Of String())
        Dim Sql As String = "SELECT a.ISBN, a.Bezeichnung, a.VK FROM Artikel AS a "
        ' The join yields one row per batch entry, so an article entered twice prints twice.
        Sql &= If(m_Modus = EtikettDruckModus.Etikett, "WHERE a.Artikelident=" & m_ArtikelIdent, "INNER JOIN Artikel_DruckStapel AS d ON d.Artikelident = a.Artikelident")
        Dim Liste As New List(Of String())
        For Each r As DataRow In ArtikelConnect.SqlConnector.GetData(Sql).Rows
            Dim Etikett As String() = {Quatero.Basis.Datentypen.UtilString.NZ(r("ISBN")), Quatero.Basis.Datentypen.UtilString.NZ(r("Bezeichnung")), Format(Quatero.Basis.Datentypen.UtilDouble.NZ(r("VK")), "#,##0.00 €")}
            ' With Anzahl 3 the same array is added three times.
            For i = 1 To If(m_Modus = EtikettDruckModus.Etikett, CInt(nudAnzahl.Value), 1)
                Liste.Add(Etikett)
            Next
        Next
        Return Liste
    End Function

    Private Sub Drucken(ByVal Vorschau As Boolean)
        m_Etiketten = GetEtiketten()
        ' Without this reset, printing after a preview would start past the end and print nothing.
        m_Position = 0
        Using Doc As New PrintDocument
            AddHandler Doc.PrintPage, AddressOf Doc_PrintPage
            If Vorschau Then
                Using frm As New PrintPreviewDialog With {.Document = Doc}
                    frm.ShowDialog(Me)
                End Using
            Else
                Doc.Print()
                ' Only a real print closes the dialog; after a preview it stays open.
                DialogResult = DialogResult.OK
            End If
        End Using
    End Sub

    Private Sub Doc_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim b As Single = e.MarginBounds.Width / SPALTEN, h As Single = e.MarginBounds.Height / ZEILEN
        Using f As New Font("Arial", 9)
            For i = 0 To SPALTEN * ZEILEN - 1
                If m_Position >= m_Etiketten.Count Then Exit For
                ' i Mod 3 gives the column and i \ 3 the row, so i = 7 lands in column 1, row 2;
                ' the 6-unit shrink leaves a gap between labels.
                Dim r As New RectangleF(e.MarginBounds.Left + (i Mod SPALTEN) * b, e.MarginBounds.Top + (i \ SPALTEN) * h, b - 6, h - 6)
                e.Graphics.DrawString(String.Join(vbCrLf, m_Etiketten(m_Position)), f, Brushes.Black, r)
                m_Position += 1
            Next
        End Using
        ' For 30 labels, the first page draws 24 and sets this to True, and the second page draws
        ' 6.
        e.HasMorePages = m_Position < m_Etiketten.Count
    End Sub

End Class
