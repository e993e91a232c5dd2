' Carries out AdrDrucken's Ausgeben: one print job in preview or print mode, using the data and
' local program paths, gets one document built from the header and data sets under the form type
' and template number.
Imports Quatero.Basis
Imports quatero.Druckengine

Partial Public Class AdrDrucken

    Private Sub Ausgeben(ByVal nTyp As FormularTyp, ByVal nBezeichnung As String, ByVal DsKopf As DataSet, ByVal DsDaten As DataSet, ByVal nVorschau As Boolean, ByVal nVorlageNr As Integer)
        Dim objD As New clsDruckAllgemein(If(nVorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau, clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken),
                                          App.ProgPfad.DatenPfad, App.ProgPfad.LokalerPfad)
        objD.AddDocument(New clsAllgemeinerLLDatenProvider(nTyp, nVorlageNr, DsKopf, DsDaten, nBezeichnung), nBezeichnung)
    End Sub

End Class
