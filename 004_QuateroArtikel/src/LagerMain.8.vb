Imports Quatero.Basis.Datentypen

''' <summary>
''' The cost-centre booking switches of the stock screen and the stock disposition note.
''' </summary>
Partial Public Class LagerMain

    ''' <summary>The cost-centre fields of a stock movement are open only while Aktiv is ticked.</summary>
    Private Sub KstBuchenSetzen()
        KstGruppeSetzen(grpKostenStelleZuAb, KstAktiv_ZuAb)
    End Sub

    ''' <summary>The same for the UGS transfer.</summary>
    Private Sub KstBuchenSetzen_UGS()
        KstGruppeSetzen(grpKostenStelleUGS, KstAktiv_UGS)
    End Sub

    Private Shared Sub KstGruppeSetzen(ByVal Gruppe As Control, ByVal Aktiv As CheckBox)
        For Each Feld As Control In Gruppe.Controls
            If Feld IsNot Aktiv Then Feld.Enabled = Aktiv.Checked
        Next
    End Sub

    Private Sub KstAktiv_ZuAb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KstAktiv_ZuAb.Click
        KstBuchenSetzen()
    End Sub

    Private Sub KstAktiv_UGS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KstAktiv_UGS.Click
        KstBuchenSetzen_UGS()
    End Sub

    ''' <summary>
    ''' Shows which transactions order and plan the article, when there are any.
    ''' </summary>
    Private Sub LagerDispoInfoAkt(ByVal Daten As Quatero.Lager.Lager_Funktionen.DatenBerechnen)
        Dim Info As String = Trim(UtilString.NZ(Daten.GetBestellteMenge_Info(), "") & " " & UtilString.NZ(Daten.GetVerplanteMenge_Info(), ""))
        tbxLagerDispoInfo.Text = Info
        tbxLagerDispoInfo.Visible = Info <> ""
    End Sub

End Class
