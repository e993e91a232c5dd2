Imports Quatero.Basis.Datentypen

''' <summary>
''' The list of notes due for follow-up (AdrNotizenProvider.GetWiedervorlageNotizen): show a note
''' at its address, mark it done, be reminded again in 15 minutes, or move it to another address.
''' </summary>
Public Class AdrWiedervorlageListe
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        tsFunktionen.Items.Add("Anzeigen", Nothing, Sub() Ausfuehren(Sub(r) AdrNotizenProvider.AdrNotizAnzeigen(New Adresse(UtilInt.NZ(r("AdrNummer")), CType(UtilInt.NZ(r("AdrGruppe")), AdrGruppe)), UtilInt.NZ(r("LogID")))))
        tsFunktionen.Items.Add("Erledigt", Nothing, Sub() Ausfuehren(Sub(r) AdrNotizenProvider.AdrNotizErledigtSetzen(UtilInt.NZ(r("LogID")))))
        tsFunktionen.Items.Add("In 15 Minuten erinnern", Nothing, Sub() Ausfuehren(Sub(r) AdrNotizenProvider.AdrNotizErneutErinnern(UtilInt.NZ(r("LogID")), 15)))
        tsFunktionen.Items.Add("Adresse ändern", Nothing, Sub() Ausfuehren(Sub(r) AdrNotizenProvider.AdrNotizAdresseÄndern(UtilInt.NZ(r("LogID")), CType(UtilInt.NZ(r("AdrGruppe")), AdrGruppe))))
        AddHandler grdNotizen.CellDoubleClick, Sub() tsFunktionen.Items(0).PerformClick()
        Aktualisieren()
    End Sub

    Private Sub Aktualisieren()
        grdNotizen.DataSource = AdrNotizenProvider.GetWiedervorlageNotizen(False)
    End Sub

    ''' <summary>Runs the action on the chosen note and reads the list again.</summary>
    Private Sub Ausfuehren(ByVal Aktion As Action(Of DataRow))
        Dim Zeile = TryCast(grdNotizen.CurrentRow?.DataBoundItem, DataRowView)
        If Zeile Is Nothing Then Return
        Aktion(Zeile.Row)
        Aktualisieren()
    End Sub

End Class
