Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Debitoren
Imports Xunit

''' <summary>
''' Windows that the debtors' jobs open at once read their images, icons and image lists from their
''' resources: the debtors' window, the address search that a search with two hits opens and the
''' print engine's standard-text editor, each opened through the call that opens it in the program.
''' </summary>
<Collection("Datenbank")>
Public Class FensterTests

    ''' <summary>Runs the action; each modal window it opens is kept and closed.</summary>
    Private Shared Function Dialoge(aktion As Action) As List(Of Form)
        Dim gesehen As New List(Of Form)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                           gesehen.Add(f)
                                           f.Close()
                                       Next
                                   End Sub
            timer.Start()
            aktion()
        End Using
        Return gesehen
    End Function

    <Fact>
    Public Sub DieFensterDerDebitorenOeffnenMitIhrenBildern()
        Using debi = DebiConnect.DebitorenNeuÖffnen(Nothing)
            Assert.True(debi.Visible)
            Assert.NotNull(debi.Controls.Find("Menue", True).Cast(Of ToolStrip).Single().Items("btnEinstellungen").Image)
        End Using

        Dim cmd = SqlConnect.CreateSqlCommand()
        cmd.CommandText = "INSERT INTO Adressen (Nummer, SuchName, Name1, Gruppe) VALUES (10900, 'Fenstertest A', 'Fenstertest A', 1), (10901, 'Fenstertest B', 'Fenstertest B', 1)"
        cmd.ExecuteNonQuery()
        Dim suche = Dialoge(Sub() Assert.Null(Adresse.Suchen(AdrGruppe.Kunde, "Fenstertest")))
        Assert.IsType(Of AdrSuche)(suche.Single())
        Dim treffer = suche.Single().Controls.Find("grdSuche", True).Cast(Of DataGridView).Single().Rows.Cast(Of DataGridViewRow)
        Assert.Equal({"Fenstertest A", "Fenstertest B"}, treffer.Select(Function(r) CStr(r.Cells("SuchName").Value)))

        Dim texte = Dialoge(Sub() Call New quatero.Druckengine.evrovanDruckengine().OpenStandardTexteBearbeitung()).Single()
        Assert.Equal("Standardtexte bearbeiten", texte.Text)
        Assert.NotEmpty(texte.Controls.Find("EditGrid", True).Cast(Of DataGridView).Single().Rows)
        For Each f In suche.Concat({texte}) : f.Dispose() : Next
    End Sub

End Class
