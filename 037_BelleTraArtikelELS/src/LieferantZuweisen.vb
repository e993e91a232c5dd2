' Shows a modal dialog that lets the user attach a given VKN value to a supplier address (Adressen
' rows with GRUPPE=3). StartZuweisung stores the value, loads the list and opens the dialog.
' LieferantenLaden rebuilds the query from the two toggle buttons and the search box, and each
' filter change reruns it. On OK, the value is written either into the address row or into
' Adressen_LieferantVerkehrsnummer, and the updated flag tells the caller whether anything was
' saved.
Imports Quatero.Controls
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Public Class LieferantZuweisen

    Private strVKN As String = ""

    ''' <summary>
    ''' The result of the last query; its DataTable feeds both the binding source and the grid.
    ''' </summary>
    Private m_LieferantenSQL As Quatero.Basis.Datenbank.SqlConnectResult

    Private BSLieferant As New System.Windows.Forms.BindingSource

    ''' <summary>
    ''' The setter also mirrors the value into lbl_VKN, and cmd_OK_Click reads it back from that
    ''' label.
    ''' </summary>
    Private Property VKN As String
        Get
            Return strVKN
        End Get
        Set(value As String)
            strVKN = value
            lbl_VKN.Text = strVKN
        End Set
    End Property

    ''' <summary>
    ''' Set to True only after cmd_OK_Click has written a row; cancelling sets it to False.
    ''' </summary>
    Public Property updated As Boolean = False
    ''' <summary>
    ''' Hides the base Show and ShowDialog from callers holding a LieferantZuweisen reference, so
    ''' they open the dialog through StartZuweisung.
    ''' </summary>
    Private Shadows Sub Show()
        MyBase.Show()
    End Sub

    Private Shadows Sub ShowDialog()
        MyBase.ShowDialog()
    End Sub

    Public Sub StartZuweisung(VKN As String)

        Me.VKN = VKN

        cmd_OhneVKN.Enabled = False
        LieferantenLaden()

        MyBase.ShowDialog()
    End Sub

    Private Sub initText()

    End Sub

    Private Sub LieferantenLaden()
        Dim tempSqlString As String = "SELECT AdressID, Nummer, VerkehrsNr as Verkehrsnummer, Suchname, Name1, Name2, Strasse, Ort FROM Adressen WHERE GRUPPE=3"

        ' The enabled state of cmd_MitVKN acts as the filter flag: while it is enabled, only
        ' suppliers with an empty or NULL VerkehrsNr are listed.
        If cmd_MitVKN.Enabled = True Then
            tempSqlString = tempSqlString & " AND (VerkehrsNr = '' OR VerkehrsNr IS NULL)"
        End If


        If Trim(txt_LieferantSuchen.Text) <> "" Then
            ' Doubling single quotes keeps the search text inside the LIKE string literals.
            Dim tempSuche As String = Replace(txt_LieferantSuchen.Text, "'", "''")
            tempSqlString = tempSqlString & " AND (SuchName LIKE '%" & tempSuche & "%' OR Name1 LIKE '%" & tempSuche & "%' OR Name2 LIKE '%" & tempSuche & "%')"
        End If

        Try
            m_LieferantenSQL = Daten.SqlConnector.GetDataEdit(tempSqlString)
            ' If no rows come back, the grid keeps its previous data and only a notice is shown.
            If m_LieferantenSQL IsNot Nothing AndAlso m_LieferantenSQL.DataTable.Rows.Count > 0 Then
                BSLieferant.DataSource = m_LieferantenSQL.DataTable
                grdLieferanten.DataSource = m_LieferantenSQL.DataTable
            Else
                clsPushNotification.showPushInfo("Es wurden keine Lieferanten gefunden. Bitte ändern Sie Ihre Suchangaben.", Me, 10)
            End If
        Catch ex As Exception
            EvrovanMsgBox.Show("Es ist ein Fehler beim abrufen der Daten aufgetreten. Bitte versuchen Sie es erneut oder kontaktieren Sie den Musterhaus Support.", EvrovanMsgBoxStyle.PictureExclamation)
        End Try

    End Sub

    Private Sub cmd_Abbrechen_Click_1(sender As Object, e As EventArgs) Handles cmd_Abbrechen.Click
        Me.updated = False
        Me.Close()
    End Sub

    Private Sub cmd_OK_Click(sender As Object, e As EventArgs) Handles cmd_OK.Click
        Dim tempAdressID As String = ""
        Dim tempVKN As String = ""

        Try
            ' If there is no current row, the exception is swallowed and tempAdressID stays empty,
            ' so OK does nothing.
            tempAdressID = Quatero.Basis.Datentypen.UtilString.NZ(grdLieferanten.CurrentRow.Cells("AdressID").Value, "")
            tempVKN = Quatero.Basis.Datentypen.UtilString.NZ(grdLieferanten.CurrentRow.Cells("Verkehrsnummer").Value, "")
        Catch ex As Exception
        End Try

        If tempAdressID <> "" Then

            ' This checks the address's stored VerkehrsNr in the database, not the grid cell. An
            ' empty value is filled in place, and otherwise the VKN is added as an extra row in
            ' the link table.
            If Quatero.Basis.Datentypen.UtilString.NZ(Daten.SqlConnector.DLookUp("VerkehrsNr", "Adressen", "AdressID = " & tempAdressID), "") = "" Then
                Daten.SqlConnector.RunSql("UPDATE Adressen set VerkehrsNr = '" & Replace(lbl_VKN.Text, "'", "''") & "' WHERE AdressID=" & tempAdressID, False, True, 30)
            Else
                Daten.SqlConnector.RunSql("INSERT INTO Adressen_LieferantVerkehrsnummer (LieferantID, VerkehrsNr) Values (" & tempAdressID & ",'" & Replace(lbl_VKN.Text, "'", "''") & "')", False, True, 30)
            End If


            Me.updated = True
            If Me.updated Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The two buttons swap their enabled states, so after any click exactly one of them is enabled
    ''' before reloading.
    ''' </summary>
    Private Sub cmd_MitVKN_Click(sender As Object, e As EventArgs) Handles cmd_MitVKN.Click

        cmd_MitVKN.Enabled = False
        cmd_OhneVKN.Enabled = True

        LieferantenLaden()

    End Sub

    Private Sub cmd_OhneVKN_Click(sender As Object, e As EventArgs) Handles cmd_OhneVKN.Click
        cmd_MitVKN.Enabled = True
        cmd_OhneVKN.Enabled = False

        LieferantenLaden()
    End Sub


    ''' <summary>
    ''' Enter reruns the search with the current text, and Escape clears the text and reloads
    ''' without a name filter.
    ''' </summary>
    Private Sub txt_LieferantSuchen_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_LieferantSuchen.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                LieferantenLaden()
            Case Keys.Escape
                txt_LieferantSuchen.Text = ""
                LieferantenLaden()
        End Select
    End Sub


End Class
