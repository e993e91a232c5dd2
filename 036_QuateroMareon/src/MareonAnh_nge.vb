' Shows a modal dialog listing either the order documents or the invoice documents of one Mareon
' order, and lets the user download, open or delete them. ShowAnhänge builds the form, and the
' Load event first sets the caption and the target folder, then fills the grid from
' Ma.GetAttachmentList. Download, open and delete all act on the first selected grid row's
' AttachmentID. After the settings dialog closes, the target folder is read again, and after a
' successful delete the list is fetched again.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Ixmeto
Imports System.IO
Imports System.Windows.Forms

Public Class MareonAnhänge

    ''' <summary>
    ''' Initiales Mareon Auftrag-Objekt, gefüllt mit den notwendigen Daten
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Ma As MareonAuftrag

    Public Property AnhangTyp As MareonAuftrag.AttachmentListeResultOption

    ''' <summary>
    ''' Holds the result of the latest GetAttachmentList call; its DataTable backs bsDokumente and
    ''' through it the grid.
    ''' </summary>
    Private m_SqlRe As SqlConnectResult


    ''' <summary>
    ''' Only stores the order and the attachment type; nothing is fetched until the Load event runs.
    ''' </summary>
    Public Sub New(ByVal nMa As MareonAuftrag, ByVal nAnhangTyp As MareonAuftrag.AttachmentListeResultOption)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        Ma = nMa
        AnhangTyp = nAnhangTyp

    End Sub

    Private Sub MareonAnhänge_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadFormular()
        ' True is passed for NeuLaden, so the list is requested fresh each time the dialog opens.
        ShowDokumente(True)

    End Sub

    Private Sub MareonAnhänge_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub LoadFormular()
        'Groupbox Text einstellen
        If AnhangTyp = MareonAuftrag.AttachmentListeResultOption.Auftragsdokumente Then
            grpDokumente.Text = "Auftragsdokumente"
        ElseIf AnhangTyp = MareonAuftrag.AttachmentListeResultOption.Rechnungsdokumente Then
            grpDokumente.Text = "Rechnungsdokumente"
        End If

        'Verzeichnis Pfad einstellen
        txtZielPfad.Text = UtilDienst.GetPathName(VorgabeStr.GetVorgabewert("Mareon_AnhangHerunterladPfadServer", MareonVorgaben.GetAnhangHerunterladPfadDefaultValue))

    End Sub

    ''' <summary>
    ''' ShowDialog blocks the caller until the user closes this form.
    ''' </summary>
    Public Shared Sub ShowAnhänge(ByVal nMa As MareonAuftrag, ByVal nAnhangTyp As MareonAuftrag.AttachmentListeResultOption)

        Dim frm As New MareonAnhänge(nMa, nAnhangTyp)
        frm.ShowDialog()

    End Sub

    Private Sub ShowDokumente(ByVal NeuLaden As Boolean)

        Try
            Me.Cursor = Cursors.WaitCursor

            m_SqlRe = Ma.GetAttachmentList(NeuLaden, AnhangTyp)
            bsDokumente.DataSource = m_SqlRe.DataTable
            grdDokumente.DataSource = bsDokumente
            ' These lookups by name rely on the returned table having these columns; a missing
            ' name gives Nothing, and setting Visible on it then throws.
            grdDokumente.Columns("ID").Visible = False
            grdDokumente.Columns("invoiceMareonId").Visible = False
            grdDokumente.Columns("AuftragsNr").Visible = False
            grdDokumente.Columns("Auswahl").Visible = False

        Catch ex As Exception
            Throw (ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click

        Dim Email As String
        Dim nPfad As String
        Dim AttachmentId As Integer
        Email = ""
        nPfad = txtZielPfad.Text
        ' With no selected row, nothing happens and the cursor is left unchanged.
        If grdDokumente.SelectedRows.Count <= 0 Then
            Exit Sub
        Else
            AttachmentId = UtilInt.NZ(grdDokumente.SelectedRows.Item(0).Cells("AttachmentID").Value)
        End If

        Me.Cursor = Cursors.WaitCursor

        If Not Directory.Exists(nPfad) Then
            Try
                Directory.CreateDirectory(nPfad)
            Catch ex As Exception
                ' After this message the method still goes on to GetAttachment with the same path.
                MsgBox("Der Downloadpfad " & nPfad & " ist nicht korrekt." & vbCrLf & vbCrLf & "Details:" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Hinweis")
            End Try
        End If

        If Ma.GetAttachment(AttachmentId, nPfad, Email) Then
            ' The setting is read at each download, with True passed as its default argument.
            If VorgabeBool.GetVorgabewert("Mareon_NachDownloadAnhangÖffen", True) Then
                Try
                    ' The path and the name are joined with no separator. "C:\Anh\" & "a.pdf"
                    ' gives a file path, but "C:\Anh" & "a.pdf" gives "C:\Anha.pdf".
                    Process.Start(nPfad & Email)
                Catch ex As Exception
                    MsgBox("Datei konnte nicht geöffnet werden wurde aber erfolgreich am SQLServer heruntergeladen. " & nPfad & Email & vbCrLf & vbCrLf & "Details:" & vbCrLf & ex.Message, _
                                MsgBoxStyle.Exclamation, "Hinweis")
                End Try
            Else
                MsgBox("Datei " & Email & " wurde erfolgreich heruntergeladen.", MsgBoxStyle.Information, "Erfolgsmeldung")
            End If

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnDownloadPfadÖffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadPfadÖffnen.Click

        Try
            Process.Start(txtZielPfad.Text)
        Catch ex As Exception
            MsgBox("Kein gültiger Pfad!", MsgBoxStyle.Exclamation, "Hinweis")
        End Try

    End Sub

    Private Sub btnSchließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchließen.Click

        Me.Close()

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click

        Me.Close()

    End Sub

    Private Sub btnEinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEinstellungen.Click

        ' LoadFormular runs again afterwards, so a target folder changed in the settings shows up
        ' in the text box.
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Mareon, "Vorgaben", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
        LoadFormular()

    End Sub

    Private Sub grdDokumente_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles grdDokumente.CellMouseDown

        ' The delete menu is offered only in the invoice-document view, and only on data rows;
        ' header clicks have a row index of -1.
        If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso _
                AnhangTyp = MareonAuftrag.AttachmentListeResultOption.Rechnungsdokumente Then

            ' The row is selected first so that the delete handler, which reads SelectedRows, acts
            ' on the row that was right-clicked.
            Me.grdDokumente.SelectRow(e.RowIndex)
            'POPUP zeigen
            Dim nPopUP As New PopUp(Me)
            nPopUP.AddItem("Anhang löschen...", "Minus", AddressOf Me.popUp_AnhangLöschen_Click)
            nPopUP.Show()

        End If
    End Sub

    Protected Sub popUp_AnhangLöschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.grdDokumente.SelectedRows.Count <= 0 AndAlso Ma IsNot Nothing Then
            Exit Sub
        End If

        Dim AttachmentId As Integer = UtilInt.NZ(grdDokumente.SelectedRows.Item(0).Cells("AttachmentID").Value)

        If Ma.AnhangLöschen(AttachmentId) Then
            ' The list is reloaded only when the deletion reports success.
            ShowDokumente(True)
        End If

    End Sub

End Class
