' Maintains the current user's short-letter signatures: a grid lists their rows, and the selected
' row is bound to the title box, the user ID box and the RTF editor shown in the sub-form holder.
' All editing goes through BS_Signatur, and DatenIn, VorlageFelderBinden and Grid swap its data or
' the grid's data by re-querying. SqlRe2 is shared and holds whichever query result ran last, and
' speichern saves through it. SuchWertGridNeu carries the ID that Grid reselects after a reload.
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls
Imports Quatero.Basis.Forms
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank

Public Class frmKurzBriefSignatur
    ''' <summary>
    ''' Reassigned by Grid, VorlageFelderBinden, DatenInSignaturFelder and DatenIn, so speichern
    ''' saves through the result of the most recent of these calls.
    ''' </summary>
    Dim SqlRe2 As SqlConnectResult
    Dim Gebunden As Boolean = False
    Dim StrSql2 As String

    ''' <summary>
    ''' Stays Nothing until a row is selected or a first save fetches the new identity.
    ''' </summary>
    Dim SuchWertGridNeu As String
    Dim RTFEditor As frmEditor
    ''' <summary>
    ''' Set on every grid click, and -1 when the click misses a row. Löschen reads it.
    ''' </summary>
    Dim rowIndex As Integer
    ''' <summary>
    ''' Reset to False after each AddNew, and set True only by a completed speichern.
    ''' </summary>
    Dim gespeichert As Boolean = False

    Dim UserID As String

    Public Sub New(_UserID As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        UserID = _UserID
    End Sub

    ''' <summary>
    ''' The editor must exist before VorlageFelderBinden, because that binding targets its
    ''' RTBEditor. AddNew then opens an empty record.
    ''' </summary>
    Private Sub frmKurzBriefSignatur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'RTFEditor füer die Datenanzeige Laden
        RTFEditor = New frmEditor(Me)

        'An Sub-Form-Holder SFH_Signatur übergeben/ anzeigen
        SFH_Signatur.SubForm = RTFEditor

        'VorlageFelderBinden
        VorlageFelderBinden()

        BS_Signatur.AddNew()

        'Grid initialisieren
        Grid()

        txtUserID.Text = UserID
        UserIDName.Text = Quatero.Basis.ZugriffRecht.GetCurrentUserName
        txtUserID.ReadOnly = True
        UserIDName.ReadOnly = True

    End Sub

    Private Sub Grid()

        'Grid initialisieren
        StrSql2 = ""
        ' Filters on the value UtilInt.NZ returns for the current user ID, not on the UserID
        ' passed to the constructor.
        StrSql2 = "SELECT * FROM KurzBriefSignaturen WHERE UserID = " & UtilInt.NZ(ZugriffRecht.GetCurrentUserID(), 0)

        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(StrSql2)

        EvrovanDGVSignatur.DataSource = SqlRe2.DataTable

        'Markieren nach löschen, speichern
        ZeileSuchenMakieren(SuchWertGridNeu)

    End Sub

    ''' <summary>
    ''' Compares each row's ID as a string, then selects the match and scrolls it to the top. Any
    ''' exception is only shown in a message box.
    ''' </summary>
    Private Sub ZeileSuchenMakieren(ByRef SuchWert As String)

        Try
            'Suchen und Makieren
            For i = 0 To EvrovanDGVSignatur.Rows.Count - 1

                If EvrovanDGVSignatur.Rows(i).Cells("ID").Value.ToString = SuchWert Then

                    EvrovanDGVSignatur.Rows(i).Selected = True
                    EvrovanDGVSignatur.FirstDisplayedScrollingRowIndex = i
                End If
            Next i

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub VorlageFelderBinden()

        ' ID -1 is used to get the table's columns for the bindings without loading data rows.
        StrSql2 = "SELECT * FROM KurzBriefSignaturen WHERE ID = -1"
        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(StrSql2)
        BS_Signatur.DataSource = SqlRe2.DataTable

        SignaturBezeichnung.DataBindings.Add("Text", BS_Signatur, "Bezeichnung")
        RTFEditor.RTBEditor.DataBindings.Add("RTF", BS_Signatur, "Signaturtext")

        txtUserID.DataBindings.Add("Text", BS_Signatur, "UserID")


    End Sub

    ''' <summary>
    ''' Exits without a selection or with a DBNull or empty ID. Otherwise it remembers the ID and
    ''' rebinds the fields to that single row.
    ''' </summary>
    Private Sub DatenInSignaturFelder()

        StrSql2 = ""

        If EvrovanDGVSignatur.SelectedRows.Count = 0 Then Exit Sub


        If IsDBNull(EvrovanDGVSignatur.SelectedRows(0).Cells("ID").Value) Then Exit Sub

        If Not UtilString.IsStringLeer(EvrovanDGVSignatur.SelectedRows(0).Cells("ID").Value) Then

            StrSql2 = "SELECT * FROM KurzBriefSignaturen WHERE ID = '" & EvrovanDGVSignatur.SelectedRows(0).Cells("ID").Value & "'"

            SuchWertGridNeu = EvrovanDGVSignatur.SelectedRows(0).Cells("ID").Value

        Else

            Exit Sub

        End If

        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(StrSql2)

        DatenIn(StrSql2)

    End Sub

    ''' <summary>
    ''' The controls stay bound to BS_Signatur, so replacing its DataSource shows the newly queried
    ''' row in every field.
    ''' </summary>
    Public Sub DatenIn(strsql2 As String)

        SqlRe2 = BriefConnect.SqlConnector.GetDataEdit(strsql2)
        BS_Signatur.DataSource = SqlRe2.DataTable

        If Gebunden = False Then
            Gebunden = True

        End If
    End Sub

    Private Sub EvrovanDGVSignatur_MouseClick(sender As Object, e As MouseEventArgs) Handles EvrovanDGVSignatur.MouseClick

        rowIndex = Me.EvrovanDGVSignatur.HitTest(e.X, e.Y).RowIndex

        Try
            ' A left click loads the row. Any other button selects the row under the pointer and
            ' opens the menu, but only when a row was hit.
            If e.Button = MouseButtons.Left Then

                DatenInSignaturFelder()

            Else

                If Not rowIndex < 0 Then
                    Me.EvrovanDGVSignatur.Rows(rowIndex).Selected = True
                    CreatePopUpMenue()

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub CreatePopUpMenue()

        Dim ChangeStatusMenu As New PopUp(Me)

        ChangeStatusMenu.AddItem("Anlegen", "neu", AddressOf cmdNeu_Click)
        ChangeStatusMenu.AddItem("Speichern", "speichern", AddressOf cmdSpeichern_Click)
        ChangeStatusMenu.AddItem("Löschen", "loeschen", AddressOf Löschen)

        ChangeStatusMenu.Show()

    End Sub

    ''' <summary>
    ''' If the record is unsaved, Yes saves it and No discards the pending current row. In both
    ''' cases a fresh row follows.
    ''' </summary>
    Private Sub cmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click

        If gespeichert = False Then
            If EvrovanMsgBox.Show("Sie haben die aktuelle Vorlage nicht gespeichert. Wollen Sie dies jetzt tun?", EvrovanMsgBoxStyle.ButtonYesNo) = EvrovanMsgBoxResult.EvrovanYes Then
                speichern()
            Else
                BS_Signatur.RemoveCurrent()
            End If
        End If

        BS_Signatur.AddNew()
        gespeichert = False

    End Sub
    Private Sub AddSignatur()

        If gespeichert = False Then
            If EvrovanMsgBox.Show("Sie haben die aktuelle Vorlage nicht gespeichert. Wollen Sie dies jetzt tun?", EvrovanMsgBoxStyle.ButtonYesNo) = EvrovanMsgBoxResult.EvrovanYes Then
                speichern()
            Else
                BS_Signatur.RemoveCurrent()
            End If
        End If

        BS_Signatur.AddNew()
        gespeichert = False

    End Sub

    Private Sub cmdSpeichern_Click(sender As Object, e As EventArgs) Handles cmdSpeichern.Click

        speichern()

    End Sub
    Private Sub speichern()
        If SignaturBezeichnung.Text = "" Then
            EvrovanMsgBox.Show("Bitte eine Bezeichnung eingeben!")
            Exit Sub
        End If

        ' Written before EndEdit so the bound UserID column receives the current user's ID.
        txtUserID.Text = UtilInt.NZ(ZugriffRecht.GetCurrentUserID(), 0)

        'speichern
        BS_Signatur.EndEdit()
        ' EndEdit commits the control values into the table before SaveChanges writes it back.
        SqlRe2.DataTable = BS_Signatur.DataSource
        SqlRe2.SaveChanges()
        gespeichert = True

        'Neu eingetragene ID zuweisen
        Dim objCom As New SqlCommand

        ' The new identity is fetched only when no ID is remembered yet, so Grid can reselect the
        ' record just inserted.
        If SuchWertGridNeu Is Nothing Then
            objCom.Connection = BriefConnect.SqlConnector.GetSqlCon
            objCom.CommandText = "SELECT @@IDENTITY From KurzBriefSignaturen"

            SuchWertGridNeu = objCom.ExecuteScalar
        End If

        Grid()

    End Sub

    Private Sub Löschen()
        Try

            If EvrovanMsgBox.Show("Aktuelle Signatur löschen", 21114, "Löschen", "Nicht löschen", "KurzBriefSignatur", "Signatur löschen") = EvrovanMsgBoxResult.EvrovanYes Then

                ' Uses the row from the last click, converting its ID to Long.
                Dim idNummer As Long = EvrovanDGVSignatur.Rows(rowIndex).Cells("ID").Value

                If UtilInt.NumLeer(idNummer) Then
                    Exit Sub
                End If

                Dim objCom As New SqlClient.SqlCommand

                objCom.Connection = BriefConnect.SqlConnector.GetSqlCon
                objCom.CommandText = "DELETE FROM KurzBriefSignaturen WHERE ID = @ID"
                ' Deletes by the parameterised ID. Grid then reloads, and a remembered ID of the
                ' deleted row simply finds no match.
                objCom.Parameters.AddWithValue("@ID", idNummer)
                objCom.ExecuteNonQuery()

                Grid()

            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same save-or-discard-then-add sequence as cmdNeu.
    ''' </summary>
    Private Sub cmdAddSignatur_Click(sender As Object, e As EventArgs) Handles cmdAddSignatur.Click

        AddSignatur()

    End Sub
End Class
