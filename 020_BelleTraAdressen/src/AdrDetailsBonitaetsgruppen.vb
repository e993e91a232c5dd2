Imports Belletra.Basis.Datenbank
Imports System.Data.SqlClient
Imports Belletra.Basis.Forms
Imports Belletra.Basis
Imports System.Drawing
Imports System.ComponentModel
Imports BelleTra.Adressen.Allgemein


Public Class AdrDetailsBonitaetsgruppen
    Inherits Belletra.Basis.Forms.BelletraForm

#Region "Attribute"

    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain
    Private m_SqlRe As Belletra.Basis.Datenbank.SqlConnectResult
    Private m_OpenFileImage As Image
    Private m_OpenFolderImage As Image
    Private DTBonitaet As Belletra.Basis.Datenbank.SqlConnectResult
    Private dtAmpelfarben As DataTable

#End Region

    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.BelletraFormAutoBackColorEnabled = False
        Me.BelletraFormControlsEnabledSetzen = False
        Me.BelletraFormMouseDownEnabled = True
        Me.BackColor = Color.Transparent

        dtAmpelfarben = New DataTable

        dtAmpelfarben.Columns.Add("Wert", GetType(String))
        dtAmpelfarben.Columns.Add("Farbe", GetType(String))
        dtAmpelfarben.Rows.Add("1", "grün")
        dtAmpelfarben.Rows.Add("2", "gelb")
        dtAmpelfarben.Rows.Add("3", "rot")
        Return
    End Sub

    Private Sub AdrDetailsBonitaetsgruppen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTBonitaet = SQLConnect.GetDataEdit("SELECT * FROM Bonitätsgruppen ORDER BY Stufe")

        Dim colAmpel = DirectCast(Me.grdBonitaetsAmpel.Columns("Ampelfarbe"), DataGridViewComboBoxColumn)
        colAmpel.DataSource = dtAmpelfarben
        colAmpel.DisplayMember = "Farbe"
        colAmpel.ValueMember = "Wert"

        ' New grid rows start at 1, shown as grün.
        DTBonitaet.DataTable.Columns("Ampelfarbe").DefaultValue = 1

        grdBonitaetsAmpel.DataSource = DTBonitaet.DataTable
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Try
            For Each dw As DataRow In DTBonitaet.DataTable.Rows
                If IsDBNull(dw("Stufe")) Then
                    ' Each blank Stufe gets the highest level so far plus one. Because rows are
                    ' filled one by one, several blanks count upwards: levels 1, 2, 5 and two
                    ' blank rows give 6 and 7. An empty table gives 1.
                    dw("Stufe") =
                        (From n As DataRow In DTBonitaet.DataTable.Rows
                         Where Not n.IsNull("Stufe")
                         Select n.Field(Of Int32)("Stufe")).DefaultIfEmpty(0).Max + 1
                End If
            Next

            ' Writes inserts, edits and rows removed in the grid in one call. The form closes only
            ' if this succeeds, so on an error the edits stay open for correction.
            DTBonitaet.DataAdapter.Update(grdBonitaetsAmpel.DataSource)
            Me.Close()
        Catch ex As Exception
            ' Only these German message texts are recognised. Any other wording ends in the
            ' generic notice.
            If ex.Message.Contains("Die Spalte lässt NULL-Werte nicht zu") Then
                BelletraMsgBox.Show("Es wurden nicht alle Werte ausgefüllt. Speichern nicht möglich.", BelletraMsgBoxStyle.OKOnly + BelletraMsgBoxStyle.Exclamation)
            ElseIf ex.Message.Contains("doppelter Schlüssel") Then
                BelletraMsgBox.Show("Es wurden doppelte Werte gefunden. Speichern nicht möglich. Bitte Korrigieren Sie Ihre Eingaben.", BelletraMsgBoxStyle.OKOnly + BelletraMsgBoxStyle.Exclamation)
            Else
                clsPushNotification.showPushInfo("Beim Speichern der Bonitätsgruppen ist ein Fehler aufgetreten. Bitte informieren Sie den DORDEREL Support.", 10)
            End If
        End Try


    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Try
            If BelletraMsgBox.Show("Soll die Bonitätsstufe mit der Bezeichnung '" & Me.grdBonitaetsAmpel.CurrentRow.Cells("Bezeichnung").Value & "' wirklich gelöscht werden?", BelletraMsgBoxStyle.YesNo, "Bonitätsstufe löschen", "Nicht löschen") = BelletraMsgBoxResult.Yes Then
                ' This only removes the row locally. The database changes on Speichern.
                Me.grdBonitaetsAmpel.Rows.Remove(Me.grdBonitaetsAmpel.CurrentRow)
            End If
        Catch ex As Exception
            ' If there is no current row, nothing happens and no message is shown.
            Return
        End Try

    End Sub

    Private Sub BelletraButton1_Click(sender As Object, e As EventArgs) Handles BelletraButton1.Click
        ' Closes without saving. Load reads the table again next time.
        Me.Close()
    End Sub
End Class
