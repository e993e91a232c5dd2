' Fills addresses, a trade and a cost centre, opens the Regie price dialog with a preset fitter
' search name and clicks OK. It then checks the choices the dialog hands back through its
' properties. Only addresses in group 4 are offered as fitters, so the group-1 address with the
' same search name must not appear. Ausfuehren names its parameters @p0, @p1 and so on, in the
' order the values are passed.
Imports Quatero.Basis.Datenbank
Imports Quatero.Regie_Utilities
Imports Xunit

''' <summary>
''' The price dialog of the Regie batch run (opened by Quatero.RegieDaten): it starts with the
''' fitter of the first order and hands back the prices, fitter, trade and cost centre chosen.
''' </summary>
<Collection("Datenbank")>
Public Class RegieTests

    Private Shared Function Feld(Of C As Control)(f As Form, name As String) As C
        Return DirectCast(f.Controls.Find(name, True).Single(), C)
    End Function

    Private Shared Sub Ausfuehren(sql As String, ParamArray werte() As Object)
        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = sql
        For i = 0 To werte.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, werte(i))
        Next
        cmd.ExecuteNonQuery()
    End Sub

    <Fact>
    Public Sub PreisWahl_StartetMitDemMonteurDesVorgangs_GibtDieWahlZurueck()
        Ausfuehren("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (@p0, @p1, @p2, @p3)", 71, 1, "HUBER", "Huber Kunde")
        Ausfuehren("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (@p0, @p1, @p2, @p3)", 72, 4, "HUBER", "Huber Monteur")
        Ausfuehren("INSERT INTO Adressen (Nummer, Gruppe, SuchName, Name1) VALUES (@p0, @p1, @p2, @p3)", 73, 4, "ALT", "Alt Monteur")
        Ausfuehren("INSERT INTO Auftrag_Gewerk (Gewerk) VALUES (@p0)", "Heizung")
        Ausfuehren("INSERT INTO Kostenstellen (KostenStelle, Bezeichnung) VALUES (@p0, @p1)", "K10", "Werkstatt")

        Dim f As New Regie_PreisWahl
        f.MonteurSuchname = "HUBER"
        f.Show()
        Dim monteur = Feld(Of ComboBox)(f, "cbxMonteur")
        Assert.Equal("HUBER", monteur.Text)
        ' The list starts with an empty entry, followed by the fitters sorted by search name. The
        ' customer sharing the search name is left out.
        Assert.Equal({"", "ALT", "HUBER"}, monteur.Items.Cast(Of DataRowView).Select(Function(r) CStr(r("Suchname"))))
        ' The radio button radioZP is expected to produce PreisWahl 2.
        Feld(Of RadioButton)(f, "radioZP").Checked = True
        Feld(Of ComboBox)(f, "cbxGewerk").Text = "Heizung"
        Feld(Of ComboBox)(f, "cbxKostenstelle").SelectedIndex = 0
        Feld(Of Button)(f, "btnOk").PerformClick()

        Assert.Equal(DialogResult.OK, f.DialogResult)
        Assert.Equal(2, f.PreisWahl)
        ' Address 72 is the group-4 address with search name HUBER, so both its number and its
        ' Name1 are handed back.
        Assert.Equal(72, f.Monteur)
        Assert.Equal("Huber Monteur", f.MonteurName1)
        Assert.Equal("Heizung", f.Gewerk)
        Assert.Equal("K10", f.Kostenstelle)
    End Sub

End Class
