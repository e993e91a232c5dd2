' Prints the cost-monitoring target/actual summary per project, building on the base class's Art,
' ProjektNr and address fields. The constructor registers form 1605 with the base and immediately
' loads DetailDaten through DatenSelektieren, so each instance queries the database when it is
' created. DruckfelderDefinieren then maps the summed columns of the current detail row to the Ist
' fields; in design mode it makes up sample values instead. CreateFormulartyp is a separate shared
' setup step that adds the form type, template and printer rows when they are missing.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class clsSollIstSummenUebersicht
    Inherits clsBaseKostenüberwachungLLDatenprovider

    Private objProjektAuftragDaten As clsBaseProjekauftragAuswertung
    ''' <summary>
    ''' Multiplier for the random sample values; it starts at 1 and grows by one with each
    ''' design-mode call.
    ''' </summary>
    Private intH As Integer = 1

    Public Overrides Sub StartAusgabe()
        MyBase.StartAusgabe()
    End Sub

    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
        Dim rnd As New Random()
        If (DesignModus) Then
            ' With intH = 3 and NextDouble = 0.5, the Ist fields get 15 and the Soll fields 30, so
            ' the sample rows get larger down the preview.
            DatenEmpfänger.SetField("Ist.Material", intH * rnd.NextDouble * 10)
            DatenEmpfänger.SetField("Ist.Lohn", intH * rnd.NextDouble * 10)
            DatenEmpfänger.SetField("Ist.Fremd", intH * rnd.NextDouble * 10)
            DatenEmpfänger.SetField("Soll.Material", intH * rnd.NextDouble * 20)
            DatenEmpfänger.SetField("Soll.Lohn", intH * rnd.NextDouble * 20)
            DatenEmpfänger.SetField("Soll.Fremd", intH * rnd.NextDouble * 20)
            intH += 1
        Else
            Dim drCurrent As DataRow = GetCurrentDetailRow()
            DatenEmpfänger.SetField("Ist.Material", drCurrent("SumMaterial"))
            DatenEmpfänger.SetField("Ist.Lohn", drCurrent("SumLohn"))
            DatenEmpfänger.SetField("Ist.Fremd", drCurrent("SumFremd"))
            DatenEmpfänger.SetField("Soll.Material", intH * rnd.NextDouble * 20)
            DatenEmpfänger.SetField("Soll.Lohn", intH * rnd.NextDouble * 20)
        End If
    End Sub

    Public Sub DatenSelektieren()
        ' Returns one row per project with Art 'P'. ISNULL turns a missing price or quantity into
        ' 0, so such cost lines add nothing to the sums. Kostenart 0, 1, 2 and 5 are summed into
        ' SumLohn, SumMaterial, SumZahlungen and SumFremd; renaming an alias breaks the lookup by
        ' name in DruckfelderDefinieren.
        DetailDaten = SqlConnect.OpenDataset("SELECT TOP 10" & _
                                " Art,ProjektNr," & _
                                " SUM(CASE WHEN Kostenart=0 THEN ISNULL(Einzelpreis,0)*ISNULL(Menge,0) ELSE 0 END) AS SumLohn," & _
                                " SUM(CASE WHEN Kostenart=1 THEN ISNULL(Einzelpreis,0)*ISNULL(Menge,0) ELSE 0 END) AS SumMaterial," & _
                                " SUM(CASE WHEN Kostenart=2 THEN ISNULL(Einzelpreis,0)*ISNULL(Menge,0) ELSE 0 END) AS SumZahlungen," & _
                                " SUM(CASE WHEN Kostenart=5 THEN ISNULL(Einzelpreis,0)*ISNULL(Menge,0) ELSE 0 END) AS SumFremd" & _
                                " FROM Projekt_Kostenstellen WHERE Art='P' GROUP BY Art,ProjektNr")
    End Sub

    ''' <summary>
    ''' Anlegen des Formulars und Auftraggruppe / Formulartyp für die Vorlagennummer 1
    ''' </summary>
    ''' <param name="Con">Connection</param>
    Public Shared Sub CreateFormulartyp(Con As SqlClient.SqlConnection)
        Dim tblVorlage As New tblDruck_FormulartypenTableAdapters.Druck_FormulartypenTableAdapter(Con)
        Dim dtFormtyp As tblDruck_Formulartypen.Druck_FormulartypenDataTable = tblVorlage.GetDataBy(1605)
        Dim tblAuftragFormVorlage As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter(Con)
        Dim dtAuftragFormVorlage As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable = tblAuftragFormVorlage.GetDataByFormVorlageNr(1605, 1)
        Dim tblDefaultDrucker As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter(Con)
        Dim dtDefaultDrucker As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable = tblDefaultDrucker.GetDataBy("$GLOBAL$", 1602, 1)


        ' Each of the three inserts runs only when its lookup returned no rows, so calling this
        ' again adds nothing once the rows exist.
        If dtFormtyp.Rows.Count = 0 Then
            dtFormtyp.AddDruck_FormulartypenRow(1605, "Kostenüberwachung.Soll/Ist Übersicht", CStr(""), CBool(True), 0)
            tblVorlage.Update(dtFormtyp)
        End If

        If dtAuftragFormVorlage.Rows.Count = 0 Then
            tblAuftragFormVorlage.InsertFormTyp(1, 1605, "$Daten$FORMULAR\KÜ_SollIstÜbersicht.lst", CStr(""), CStr(""), _
                                                1, 2, "1. Vorlage", 0, "", "", "")
        End If

        If dtDefaultDrucker.Rows.Count = 0 Then
            tblDefaultDrucker.InsertQuery("$GLOBAL$", 1, 1605, 1, 99, 1, 1, "Standard", "Standard", 0, False, False)
            tblDefaultDrucker.InsertQuery("$GLOBAL$", 1, 1605, 1, 99, 2, 99999, "Standard", "Standard", 0, False, False)
        End If
    End Sub


    Public Sub New(ByVal ProgID As String, ByVal VorlageNr As Integer)
        MyBase.New(1605, VorlageNr, "Kostenüberwachung - Soll/Ist Übersicht")
        DatenSelektieren()
    End Sub
End Class
