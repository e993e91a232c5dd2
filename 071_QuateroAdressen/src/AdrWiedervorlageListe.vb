' Shows the follow-up notes that are due, joined with their address's SuchName and ordered by
' follow-up time. Only one list window exists at a time. Each toolbar action reads the selected
' note from the database, changes or opens it, and then the list is queried again.
Imports Quatero.Basis.Datentypen

''' <summary>
''' The notes due for follow-up (AdressenLogbuch with Wiedervorlage set and its date reached): show
''' a note at its address, mark it done, or be reminded again in 15 minutes.
''' </summary>
Public Class AdrWiedervorlageListe
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' The single list instance; Create builds a new one once the previous window has been
    ''' disposed.
    ''' </summary>
    Private Shared s_Liste As AdrWiedervorlageListe
    Private ReadOnly grdNotizen As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                         .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .Name = "grdNotizen"}
    Private ReadOnly tsFunktionen As New ToolStrip With {.Name = "tsFunktionen"}

    ''' <summary>One list is open at a time.</summary>
    Public Shared Function Create() As AdrWiedervorlageListe
        If s_Liste Is Nothing OrElse s_Liste.IsDisposed Then s_Liste = New AdrWiedervorlageListe
        Return s_Liste
    End Function

    Private Sub New()
        MyBase.New()
        Text = "Wiedervorlage Notizen"
        Size = New Size(760, 420)
        Controls.Add(grdNotizen)
        Controls.Add(tsFunktionen)
        ' The three buttons share Ausfuehren: showing opens the address's notes page with this
        ' note's LogID, done clears the follow-up flag, and postponing sets the follow-up time to
        ' now plus 15 minutes.
        tsFunktionen.Items.Add("Anzeigen", Nothing, Sub() Ausfuehren(Sub(n) AdrConnect.ShowAdresseDetail(New Adresse(n.AdrNummer, n.AdrGruppe), AdrBaum.AdressDetail.Notizen, {n.LogID})))
        tsFunktionen.Items.Add("Erledigt", Nothing, Sub() Ausfuehren(Sub(n)
                                                                         n.Wiedervorlage = False
                                                                         n.Speichern_Wiedervorlage()
                                                                     End Sub))
        tsFunktionen.Items.Add("In 15 Minuten erinnern", Nothing, Sub() Ausfuehren(Sub(n)
                                                                                       n.WiedervorlageDatum = Now.AddMinutes(15)
                                                                                       n.Speichern_WiedervorlageDatum()
                                                                                   End Sub))
        ' A double-click runs the first toolbar item, showing the note.
        AddHandler grdNotizen.CellDoubleClick, Sub() tsFunktionen.Items(0).PerformClick()
        Aktualisieren()
    End Sub

    Private Sub Aktualisieren()
        Dim cmd As SqlClient.SqlCommand = AdrConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT l.LogID, l.AdrGruppe, l.AdrNummer, a.SuchName, l.Datum, l.WiedervorlageDatum, l.Bearbeiter, l.Bemerkung" &
                          " FROM AdressenLogbuch l INNER JOIN Adressen a ON a.Nummer=l.AdrNummer AND a.Gruppe=l.AdrGruppe" &
                          " WHERE l.Wiedervorlage=1 AND l.WiedervorlageDatum<=@Jetzt ORDER BY l.WiedervorlageDatum"
        ' Only notes whose follow-up time is at or before this moment are listed, so a note
        ' postponed by 15 minutes is absent until a later refresh after that time.
        cmd.Parameters.AddWithValue("@Jetzt", Now)
        grdNotizen.DataSource = AdrConnect.SqlConnector.GetData(cmd)
    End Sub

    ''' <summary>Runs the action on the chosen note and reads the list again.</summary>
    Private Sub Ausfuehren(ByVal Aktion As Action(Of AdrNotiz))
        ' With no current row, or a row not bound to a DataRowView, nothing happens.
        Dim Zeile = TryCast(grdNotizen.CurrentRow?.DataBoundItem, DataRowView)
        If Zeile Is Nothing Then Return
        ' The note is read again by LogID so the action works on current database values, not on
        ' the grid copy.
        Dim Notiz As New AdrNotiz(UtilInt.NZ(Zeile("LogID")))
        Notiz.Nachlesen()
        Aktion(Notiz)
        ' Reloading makes notes that were done or postponed drop out of the list.
        Aktualisieren()
    End Sub

End Class
