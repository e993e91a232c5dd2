' Deletes, as one batch, every article that the current workstation has marked in the
' ArtikelAuswahlStapel table. The owning batch window passes in its option object through
' SetAnsicht or the property. That object must be set before the delete button is used, because
' the click reaches the parent form through it. A click saves the parent's selection, deletes each
' marked article in turn, and reports all failures together. It then logs the action and refreshes
' the preview if its detail tab is showing.
Imports System.Windows.Forms
Imports Quatero.Basis
Imports Belletra.Basis.Daten
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports BelleTra.Artikel.Allgemein
Imports BelleTra.Artikel.Allgemein.ArtikelConnect

Public Class ArtikelStapelLoeschen
    Implements IArtikelStapelFOrm

    Private m_ArtikelStapelOption As ArtikelStapelOption

    Sub New()
        InitializeComponent()
    End Sub

    Public Sub SetAnsicht(nArtikelStapelOption As ArtikelStapelOption) Implements IArtikelStapelFOrm.SetAnsicht
        m_ArtikelStapelOption = nArtikelStapelOption
        LoadFormular()

    End Sub

    Private Sub LoadFormular()

    End Sub

    Private Sub btnLöschen_Click(sender As Object, e As EventArgs) Handles btnLöschen.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            ' This runs before the query below, which reads the marks from the table.
            m_ArtikelStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

            ' Single quotes in the computer id are doubled so the value stays inside the SQL string
            ' literal; only rows of this workstation are read.
            Dim tbl = SqlConnector.GetData("SELECT Artikelident FROM ArtikelAuswahlStapel WHERE Auswahl=1 AND RechnerId='" & Replace(SqlConnector.GetSqlComputerId, "'", "''") & "'", False)
            Dim Artikel As Artikel = Nothing
            Dim lResult As ArtikelLöschenResult
            Dim liDel As New List(Of ArtikelLöschenResult)
            For Each r As DataRow In tbl.Rows
                Artikel = New Artikel()
                Artikel.ArtikelIdent = UtilInt.NZ(r("ArtikelIdent"))
                ' A failed deletion does not stop the loop. Only results with Gelöscht False are
                ' kept, for the report.
                lResult = Artikel.Löschen(False)
                If lResult.Gelöscht = False Then
                    liDel.Add(lResult)
                End If

            Next
            Dim msg As String = ""
            For Each l As ArtikelLöschenResult In liDel
                ' Each failure becomes one paragraph: the ident, the fixed text, then its
                ' ReturnText, followed by a blank line.
                msg += l.Artikelident & " wurde nicht gelöscht. " & l.ReturnText & vbCrLf + vbCrLf
            Next
            If liDel.Count > 0 Then
                EvrovanTextZoomBox.Show(msg, "Folgende Artikel wurden nicht gelöscht", True)
            End If

            ' One log entry is written per click, whatever the count. It is reached only if
            ' nothing threw.
            ProgLog.Anlegen(Logging.LibrasModul.ArtikelStamm, "Stapellöschen", Logging.Wichtigkeit.Normal)
            Dim i = m_ArtikelStapelOption.FormStapelParent.SubFormHolder1.SubForm
            Dim frm = TryCast(i, ArtikelStapelEingrVorschau)
            If Not frm Is Nothing Then
                If frm.tabCtl.SelectedTab.Equals(frm.TabDetailAuswahl) Then
                    frm.ShowData(True)
                End If
            End If
        Catch ex As Exception
            Throw ex
        Finally
            ' In Finally, the cursor is restored even when the exception is rethrown.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Setting the option here shares the field with SetAnsicht but skips LoadFormular.
    ''' </summary>
    Public Property ArtikelStapelOption As ArtikelStapelOption Implements IArtikelStapelFOrm.ArtikelStapelOption
        Get
            Return m_ArtikelStapelOption
        End Get
        Set(value As ArtikelStapelOption)
            m_ArtikelStapelOption = value
        End Set
    End Property
End Class
