' Lets the user maintain the credit-rating groups (Bonitätsgruppen) in an editable grid, each with
' a traffic-light colour chosen from a fixed list. Load fetches the table ordered by Stufe and
' binds it to the grid, and the colour column draws its choices from an in-memory lookup table.
' The save handler numbers new rows and writes all changes through the shared adapter, while
' deleting a row only changes the bound table until the next save.
Imports Quatero.Basis.Datenbank
Imports System.Data.SqlClient
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports System.Drawing
Imports System.ComponentModel
Imports BelleTra.Adressen.Allgemein


Public Class AdrDetailsBonitaetsgruppen
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Attribute"

    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain
    Private m_SqlRe As Quatero.Basis.Datenbank.SqlConnectResult
    Private m_OpenFileImage As Image
    Private m_OpenFolderImage As Image
    ''' <summary>
    ''' Holds both the loaded table and the adapter that writes it back, so load and save must use
    ''' this same instance.
    ''' </summary>
    Private DTBonitaet As Quatero.Basis.Datenbank.SqlConnectResult
    Private dtAmpelfarben As DataTable

#End Region

    Public Sub New()
        MyBase.New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = False
        Me.EvrovanFormMouseDownEnabled = True
        Me.BackColor = Color.Transparent

        ' Lookup for the colour combo column: stored values "1" to "3" are shown as green, yellow
        ' and red.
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

        ' New grid rows start with colour value 1, which the lookup shows as green.
        DTBonitaet.DataTable.Columns("Ampelfarbe").DefaultValue = 1

        grdBonitaetsAmpel.DataSource = DTBonitaet.DataTable
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Try
            ' Each row without a Stufe gets the current maximum plus one. With levels 1, 2 and 5
            ' and two new rows, the first gets 6, then the second gets 7 because the first now
            ' counts. If no row has a level, the first gets 1.
            For Each dw As DataRow In DTBonitaet.DataTable.Rows
                If IsDBNull(dw("Stufe")) Then
                    dw("Stufe") =
                        (From n As DataRow In DTBonitaet.DataTable.Rows
                         Where Not n.IsNull("Stufe")
                         Select n.Field(Of Int32)("Stufe")).DefaultIfEmpty(0).Max + 1
                End If
            Next

            ' Sends inserts, updates and deletions in one call; the form closes only if this
            ' succeeds.
            DTBonitaet.DataAdapter.Update(grdBonitaetsAmpel.DataSource)
            Me.Close()
        Catch ex As Exception
            ' Errors are told apart only by the text of the German server message.
            If ex.Message.Contains("Die Spalte lässt NULL-Werte nicht zu") Then
                EvrovanMsgBox.Show("Es wurden nicht alle Werte ausgefüllt. Speichern nicht möglich.", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureExclamation)
            ElseIf ex.Message.Contains("doppelter Schlüssel") Then
                EvrovanMsgBox.Show("Es wurden doppelte Werte gefunden. Speichern nicht möglich. Bitte Korrigieren Sie Ihre Eingaben.", EvrovanMsgBoxStyle.ButtonOKOnly + EvrovanMsgBoxStyle.PictureExclamation)
            Else
                clsPushNotification.showPushInfo("Beim Speichern der Bonitätsgruppen ist ein Fehler aufgetreten. Bitte informieren Sie den DORDEREL Support.", 10)
            End If
        End Try


    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItem.Click
        Try
            If EvrovanMsgBox.Show("Soll die Bonitätsstufe mit der Bezeichnung '" & Me.grdBonitaetsAmpel.CurrentRow.Cells("Bezeichnung").Value & "' wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Bonitätsstufe löschen", "Nicht löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                ' Removing the grid row also removes it from the bound table; the database changes
                ' only when saving.
                Me.grdBonitaetsAmpel.Rows.Remove(Me.grdBonitaetsAmpel.CurrentRow)
            End If
        Catch ex As Exception
            ' Any error, for example when no row is selected, is ignored.
            Return
        End Try

    End Sub

    Private Sub BelletraButton1_Click(sender As Object, e As EventArgs) Handles BelletraButton1.Click
        ' Closes without saving, so unsaved grid edits are not written.
        Me.Close()
    End Sub
End Class
