' Deletes, as a batch, every address marked as selected for the current computer in the
' AdrAuswahlStapel table. SetAnsicht or the property supplies the batch option, which links this
' form to its parent batch form. A click on the delete button runs these steps in order: save the
' parent's selection, count the marked rows, ask for confirmation, delete each row's address,
' report any failures, write a log entry and refresh the parent's preview.
Imports Quatero.Adressen.Allgemein

Public Class AdrStapelLoeschen
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IAdrStapelForm

    ''' <summary>
    ''' The click handler uses this without a null check, so SetAnsicht or the property must set it
    ''' before the button is clicked.
    ''' </summary>
    Private m_AdrStapelOption As AdrStapelOption = Nothing

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Public Sub SetAnsicht(ByVal nAdrStapelOption As AdrStapelOption) Implements IAdrStapelForm.SetAnsicht
        m_AdrStapelOption = nAdrStapelOption
        LoadFormular()
    End Sub

    Private Sub LoadFormular()
    End Sub

    Private Sub btnLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLöschen.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim anz As Integer
            ' This runs on the parent form before the count, so both the count and the later query
            ' read the table as it stands after this call.
            m_AdrStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()
            ' The count covers only rows with Auswahl=1 for this computer's id, so other machines'
            ' selections are not touched.
            anz = AdrConnect.SqlConnector.DCount("Nummer", "AdrAuswahlStapel", "Auswahl=1 AND RechnerId='" & AdrConnect.SqlConnector.GetSqlComputerId() & "'")
            If anz <= 0 Then
                MsgBox("Keine Adresse ausgewählt.", MsgBoxStyle.Exclamation, "Adressen Staple löschen")
                Exit Sub
            End If

            ' Any result other than the yes button cancels the deletion.
            If Basis.Forms.EvrovanMsgBox.Show("'" & anz & "' Adresse/n wirklich löschen?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.PictureInformation, "Löschen", "Nicht löschen", "Adressen Stapel löschen") <> Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                Exit Sub
            End If

            Dim tbazStaple As DataTable = AdrConnect.SqlConnector.GetData("SELECT Nummer, Gruppe FROM AdrAuswahlStapel WHERE Auswahl=1 AND RechnerId='" & AdrConnect.SqlConnector.GetSqlComputerId() & "'")

            Dim nichtGeloescht As New List(Of AdrConnect.AdrLöschenResult)

            ' Each row becomes a new Adresse that holds only Nummer and Gruppe. A failed deletion
            ' is collected and the loop goes on.
            For Each oRow As DataRow In tbazStaple.Rows
                Dim tmpAdr As New Adresse
                tmpAdr.Nummer = Basis.Datentypen.UtilInt.NZ(oRow("Nummer"))
                tmpAdr.Gruppe = Basis.Datentypen.UtilInt.NZ(oRow("Gruppe"))

                Dim delRes As AdrConnect.AdrLöschenResult = tmpAdr.Löschen(False)

                If delRes.Gelöscht = False Then
                    nichtGeloescht.Add(delRes)
                End If
            Next

            Dim nichtGeloeschtentexte As String = ""

            For Each AdrLösch_Result As AdrConnect.AdrLöschenResult In nichtGeloescht
                ' For example, a failed Personal address 12 adds "Personal 12 wurde nicht
                ' gelöscht. ", then its return text and a blank line.
                nichtGeloeschtentexte &= IIf(AdrLösch_Result.AdresseToDelete.Gruppe = AdrGruppe.Personal, "Personal", "Adresse") & " " & AdrLösch_Result.AdresseToDelete.Nummer & " wurde nicht gelöscht. " & AdrLösch_Result.ReturnText & vbCrLf & vbCrLf
            Next

            If nichtGeloescht.Count > 0 Then
                Basis.Forms.EvrovanTextZoomBox.Show(nichtGeloeschtentexte, "Folgende Adressen wurden nicht gelöscht", True)
            End If

            ' This log entry is written whenever the loop has run, even if some deletions failed.
            Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Adressen, "Adressen wurden im Stapel gelöscht", Basis.ProgLog.Wichtigkeit.kritisch)

            ' The preview is refreshed only if the parent's subform is the preview and its detail
            ' tab is selected.
            Dim temp As AdrStapelEingrVorschau = TryCast(m_AdrStapelOption.FormStapelParent.SubFormHolder1.SubForm, AdrStapelEingrVorschau)

            If temp IsNot Nothing Then
                If temp.tabCtl.SelectedTab.Equals(temp.TabDetailAuswahl) Then
                    temp.ShowData(True)
                End If
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' The cursor is reset on every exit, including the early Exit Sub paths.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Public Property AdrStapelOption() As Quatero.Adressen.AdrStapelOption Implements IAdrStapelForm.AdrStapelOption
        Get
            Return m_AdrStapelOption
        End Get
        Set(ByVal value As Quatero.Adressen.AdrStapelOption)
            m_AdrStapelOption = value
        End Set
    End Property

End Class
