' Supplies two report data sources for project orders, both derived from
' clsBaseProjekauftragAuswertung, and both feed named fields into a print data receiver for the
' current detail line. clsProjektauftragLagermengenCheck loads one order's rows from the table
' TMPAuftrag_LagerMengePruefen in its constructor, then for each row combines article fields,
' position fields and stock booking fields. clsREBImportNichtVerarbeitbar works on an in-memory
' REB file instead and keeps its detail cursor on lines that were not processed cleanly, skipping
' every line that was processed, has its position found and has error code 0. In design mode both
' classes emit fixed sample values instead of real data. Each class's shared CreateFormulartyp
' seeds its form type, form template and printer tray rows only where none exist yet, so repeated
' calls add nothing. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports quatero.Druckengine.Interfaces

Public Class clsProjektauftragLagermengenCheck
    Inherits clsBaseProjekauftragAuswertung

    ''' <summary>
    ''' Created at declaration because it needs no arguments; the position provider below is built
    ''' in the constructor because it needs the MehrereAngeboteMöglich flag.
    ''' </summary>
    Private objArtikelDaten As New clsBaseArtikelLLDatenprovider
    Private objPositionDaten As clsBasePositionLLDatenprovider
    ''' <summary>
    ''' Keeps the constructor flag that is also passed to the position provider.
    ''' </summary>
    Private blnMehrereAngeboteMöglich As Boolean

    ''' <summary>
    ''' Adds no variables of its own; everything comes from the base class.
    ''' </summary>
    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As IVariablenÜbergabe, ByVal DesignModus As Boolean)
        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)

    End Sub
    ''' <summary>
    ''' The base fields are defined first, then either sample values (design mode) or values from
    ''' detail row intCurLineDetails of the first table in DetailDaten.
    ''' </summary>
    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
        If DesignModus Then
            'Eigentlichen Artikel als Kopfdaten übergeben
            objArtikelDaten.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
            'Aktuelle Position als Kopfdaten übergeben
            objPositionDaten.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
            ' Sample values use the same kinds of values the live branch supplies (integers,
            ' strings, doubles, Boolean), so the designer sees every field name with a plausible
            ' example.
            DatenEmpfänger.SetField("UPos_LfdNummer", 0)
            DatenEmpfänger.SetField("LfdNummer", "")
            DatenEmpfänger.SetField("Menge", 1.0)
            DatenEmpfänger.SetField("PaketMenge", 1.0)
            DatenEmpfänger.SetField("HauptPosMenge", 1.0)
            DatenEmpfänger.SetField("Lager.LagerNr", 0)
            DatenEmpfänger.SetField("Lager.LagerfachNr", "")
            DatenEmpfänger.SetField("Lager.DiffBestand", 0)
            DatenEmpfänger.SetField("Lager.DiffMinBestand", 0)
            DatenEmpfänger.SetField("Lager.BestandVorBuchung", 0)
            DatenEmpfänger.SetField("Lager.BestandNachBuchung", 0)
            DatenEmpfänger.SetField("Lager.MinBestand", 0)
            DatenEmpfänger.SetField("Lager.MaxBestand", 0)
            DatenEmpfänger.SetField("Lager.Disponibel", 0)
            DatenEmpfänger.SetField("Artikel.EK", 0)
            DatenEmpfänger.SetField("Artikel.ListenVK", 0)
            DatenEmpfänger.SetField("Artikel.ZuschlagVK", 0)
            DatenEmpfänger.SetField("Artikel.VKMulti", 0)
            DatenEmpfänger.SetField("Lager.BestandWarNegativ", False)
            DatenEmpfänger.SetField("Lager.ZugangBuchungID", 0)
            DatenEmpfänger.SetField("Lager.AbgangBuchungID", 1)

        Else
            ' Requires DetailDaten to be loaded, which the constructor does, and intCurLineDetails
            ' to point at an existing row; otherwise Rows() throws.
            With MyBase.DetailDaten.Tables(0).Rows(intCurLineDetails)
                ' SetArtikel must run before DruckfelderDefinieren so the article fields describe
                ' this row's article, looked up by HKZ and BestellNr.
                objArtikelDaten.SetArtikel(.Item("HKZ").ToString, .Item("BestellNr").ToString)
                objArtikelDaten.DruckfelderDefinieren(DatenEmpfänger, DesignModus)

                ' The position is identified by the order key of this report plus the row's
                ' LfdZaehler; as with the article, it is set before its fields are emitted.
                objPositionDaten.SetPosition(Me.AuftragNr, Me.AuftragStatus, Me.SonstKey, .Item("LfdZaehler"))
                objPositionDaten.DruckfelderDefinieren(DatenEmpfänger, DesignModus)

                ' Stock columns are passed through as stored, so a database null reaches the
                ' report unchanged.
                DatenEmpfänger.SetField("UPos_LfdNummer", .Item("UPos_LfdNr"))
                DatenEmpfänger.SetField("LfdNummer", .Item("LfdNummer").ToString)
                DatenEmpfänger.SetField("Menge", .Item("Menge"))
                DatenEmpfänger.SetField("PaketMenge", .Item("PaketMenge"))
                DatenEmpfänger.SetField("HauptPosMenge", .Item("HauptPosMenge"))
                DatenEmpfänger.SetField("Lager.LagerNr", .Item("Lager"))
                DatenEmpfänger.SetField("Lager.DiffBestand", .Item("DiffBestand"))
                DatenEmpfänger.SetField("Lager.DiffMinBestand", .Item("DiffMinBestand"))
                DatenEmpfänger.SetField("Lager.BestandVorBuchung", .Item("LagerBestandVorBuchung"))
                DatenEmpfänger.SetField("Lager.BestandNachBuchung", .Item("LagerBestandNachBuchung"))
                DatenEmpfänger.SetField("Lager.MinBestand", .Item("LagerMinBestand"))
                ' Price columns go through UtilDouble.NZ with 0 as fallback, unlike the stock
                ' columns above.
                DatenEmpfänger.SetField("Artikel.EK", UtilDouble.NZ(.Item("EK"), 0))
                DatenEmpfänger.SetField("Artikel.ListenVK", UtilDouble.NZ(.Item("ListenVK"), 0))
                DatenEmpfänger.SetField("Artikel.ZuschlagVK", UtilDouble.NZ(.Item("ZuschlagVK"), 0))
                DatenEmpfänger.SetField("Artikel.VKMulti", UtilDouble.NZ(.Item("VKMulti"), 0))
                DatenEmpfänger.SetField("Lager.BestandWarNegativ", .Item("BestandWarNegativ"))
                ' Booking IDs go through UtilInt.NZ with 0 as fallback.
                DatenEmpfänger.SetField("Lager.ZugangBuchungID", UtilInt.NZ(.Item("LagerZugangBuchungiD"), 0))
                DatenEmpfänger.SetField("Lager.AbgangBuchungID", UtilInt.NZ(.Item("LagerAbgangBuchungiD"), 0))

            End With
        End If

    End Sub

    ''' <summary>
    ''' Convenience constructor that fixes the form number to 1602, the number CreateFormulartyp
    ''' registers for this report.
    ''' </summary>
    Public Sub New(ByVal ProgID As String, _
                   ByVal AuftragNr As String, _
                   ByVal AuftragStatus As Integer, _
                   ByVal SonstKey As String, _
                   ByVal VorlageNr As Integer, _
                   ByVal MehrereAngeboteMöglich As Boolean)
        Me.New(1602, VorlageNr, ProgID, AuftragNr, AuftragStatus, SonstKey, MehrereAngeboteMöglich)
    End Sub
    Public Sub New(ByVal FormNr As Integer, _
                   ByVal VorlageNr As Integer, _
                   ByVal ProgID As String, _
                   ByVal AuftragNr As String, _
                   ByVal AuftragStatus As Integer, _
                   ByVal SonstKey As String, _
                   ByVal MehrereAngeboteMöglich As Boolean)
        ' The last argument is the report title passed to the base class.
        MyBase.New(FormNr, VorlageNr, ProgID, AuftragNr, AuftragStatus, SonstKey, "Lagerbuchungsprotokoll/Mengencheck")
        objPositionDaten = New clsBasePositionLLDatenprovider(MehrereAngeboteMöglich)
        blnMehrereAngeboteMöglich = MehrereAngeboteMöglich
        ' Single quotes in the string keys are doubled so they stay inside the SQL literals, e.g.
        ' AuftragNr A'1 becomes 'A''1'. SonstKey is first passed through GetSonstKeyWennRelevant
        ' with the status, and ordering by LfdNummer fixes the print order of the lines.
        MyBase.DetailDaten = SqlConnect.OpenDataset(SqlConnect.GetSqlConNeu, "SELECT * FROM TMPAuftrag_LagerMengePruefen WHERE AuftragNr='" & Replace(AuftragNr, "'", "''") & "' AND AuftragStatus=" & AuftragStatus & " AND SonstKey='" & Replace(evrovanProjektauftrag.GetSonstKeyWennRelevant(AuftragStatus, SonstKey), "'", "''") & "' AND ProgID='" & Replace(ProgID, "'", "''") & "' ORDER BY LfdNummer")

    End Sub

    ''' <summary>
    ''' Reads all three tables for form 1602 and template 1 first, then inserts only into those that
    ''' are still empty, so a second call changes nothing.
    ''' </summary>
    Public Shared Sub CreateFormulartyp(ByVal Con As SqlClient.SqlConnection)
        Dim FormTypAdapt As New tblDruck_FormulartypenTableAdapters.Druck_FormulartypenTableAdapter(Con)
        Dim FormTyp As tblDruck_Formulartypen.Druck_FormulartypenDataTable = _
            FormTypAdapt.GetDataBy(1602)

        Dim FormularAdapt As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter(Con)
        Dim FormDaten As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable = _
            FormularAdapt.GetDataByFormVorlageNr(1602, 1)

        Dim FormSchachtAdapt As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter(Con)
        Dim FormSchachtDaten As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable = _
            FormSchachtAdapt.GetDataBy("$GLOBAL$", 1602, 1)

        ' The form type row is added to the loaded DataTable and written with Update, while the
        ' other two tables use direct insert queries.
        If FormTyp.Rows.Count = 0 Then
            FormTyp.AddDruck_FormulartypenRow(1602, "Projekt-/Regieauftrag.Lagerbuchungsprotokoll", "", True, 0)
            FormTypAdapt.Update(FormTyp)
        End If

        If FormDaten.Rows.Count = 0 Then
            FormularAdapt.InsertFormTyp(1, 1602, "$Daten$FORMULAR\AB_Lagerbuchung.lst", "", "", 1, 2, "1. Vorlage", 0, "", "", "")
        End If

        ' The two tray rows are inserted together and only when no tray row exists for this form
        ' and template, so a table that already holds one is left as is.
        If FormSchachtDaten.Rows.Count = 0 Then
            FormSchachtAdapt.InsertQuery("$GLOBAL$", 1, 1602, 1, 99, 1, 1, _
                                                                             "Standard", "Standard", 0, False, False)
            FormSchachtAdapt.InsertQuery("$GLOBAL$", 1, 1602, 1, 99, 2, 99999, _
                                                                             "Standard", "Standard", 0, False, False)

        End If
    End Sub
End Class

'Ausgabe von REB-Dateien, die nicht verarbeitbar sind
'Beispiel: Auftrag ist nicht vorhanden
Public Class clsREBImportNichtVerarbeitbar
    Inherits clsBaseProjekauftragAuswertung
    ''' <summary>
    ''' The REB file whose Zeilen list serves as the detail rows; intCurLineDetails indexes directly
    ''' into Zeilen.
    ''' </summary>
    Private objAktREBDatei As clsREBDatei
    Public Overrides Sub NextDetailsatz()
        intCurLineDetails += 1
        ' DetailEOF is evaluated first and short-circuits the loop, so Zeilen is not indexed once
        ' no reportable line is left.
        Do While Not Me.DetailEOF AndAlso _
                 objAktREBDatei.Zeilen(intCurLineDetails).Verarbeitet AndAlso _
            Not objAktREBDatei.Zeilen(intCurLineDetails).PositionNichtGefunden AndAlso _
                 objAktREBDatei.Zeilen(intCurLineDetails).Fehlercode = 0
            intCurLineDetails += 1
        Loop
    End Sub
    Public Property AktREBDatei As clsREBDatei
        Get
            Return Me.objAktREBDatei
        End Get
        Set(value As clsREBDatei)
            objAktREBDatei = value
        End Set
    End Property

    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As IVariablenÜbergabe, ByVal DesignModus As Boolean)
        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)

    End Sub
    ''' <summary>
    ''' Same pattern as the stock report: sample REB values in design mode, otherwise the fields of
    ''' the current REB line.
    ''' </summary>
    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
        If DesignModus Then
            DatenEmpfänger.SetField("REB.PositionNichtGefunden", True)
            DatenEmpfänger.SetField("REB.DA", "11")
            DatenEmpfänger.SetField("REB.OZ", "01")
            DatenEmpfänger.SetField("REB.Erläuterung", "Raum 123")
            DatenEmpfänger.SetField("REB.KZ", " ")
            DatenEmpfänger.SetField("REB.BlattNr", "0001")
            DatenEmpfänger.SetField("REB.ZeileNr", "0")
            DatenEmpfänger.SetField("REB.Index", "0")
            DatenEmpfänger.SetField("REB.Adresse", "0001A0")
            DatenEmpfänger.SetField("REB.FormelNr", "91")
            DatenEmpfänger.SetField("REB.Faktor", 1.0)
            DatenEmpfänger.SetField("REB.Formeltext", "1+2+3")
            DatenEmpfänger.SetField("REB.Fehlercode", 0)
            DatenEmpfänger.SetField("REB.Fehlertexte", "")
        Else
            ' Reads the line at the cursor, so NextDetailsatz must already have moved past the
            ' skipped lines.
            With objAktREBDatei.Zeilen(intCurLineDetails)
                DatenEmpfänger.SetField("REB.PositionNichtGefunden", .PositionNichtGefunden)
                DatenEmpfänger.SetField("REB.DA", .DAVersion)
                DatenEmpfänger.SetField("REB.OZ", .OZ)
                DatenEmpfänger.SetField("REB.Erläuterung", .Bemerkung)
                DatenEmpfänger.SetField("REB.KZ", .Kennzeichen)
                DatenEmpfänger.SetField("REB.BlattNr", .BlattNr)
                DatenEmpfänger.SetField("REB.ZeileNr", .ZeileNr)
                DatenEmpfänger.SetField("REB.Index", .Index)
                DatenEmpfänger.SetField("REB.Adresse", .Adresse)
                DatenEmpfänger.SetField("REB.FormelNr", .REB_FormelNr)
                DatenEmpfänger.SetField("REB.Faktor", .Faktor)
                DatenEmpfänger.SetField("REB.Formeltext", .evrovan_Formeltext)
                DatenEmpfänger.SetField("REB.Fehlercode", .Fehlercode)
                DatenEmpfänger.SetField("REB.Fehlertexte", .Fehlertexte)
            End With

        End If
    End Sub

    ''' <summary>
    ''' Convenience constructor that fixes the form number to 1606, the number registered by
    ''' CreateFormulartyp below.
    ''' </summary>
    Public Sub New(ByVal ProgID As String, _
                   ByVal AuftragNr As String, _
                   ByVal AuftragStatus As Integer, _
                   ByVal SonstKey As String, _
                   ByVal VorlageNr As Integer, _
                   ByVal REBDatei As clsREBDatei)
        Me.New(1606, VorlageNr, ProgID, AuftragNr, AuftragStatus, SonstKey, REBDatei)
    End Sub
    Public Sub New(ByVal FormNr As Integer, _
                   ByVal VorlageNr As Integer, _
                   ByVal ProgID As String, _
                   ByVal AuftragNr As String, _
                   ByVal AuftragStatus As Integer, _
                   ByVal SonstKey As String, _
                   ByVal REBDatei As clsREBDatei)
        MyBase.New(FormNr, VorlageNr, ProgID, AuftragNr, AuftragStatus, SonstKey, "REB Importprotokoll")
        ' Goes through the property, which simply stores the file; DetailEOF and AnzahlDetailRows
        ' handle a file of Nothing.
        Me.AktREBDatei = REBDatei
    End Sub

    ''' <summary>
    ''' Same seeding logic as the stock report, here for form 1606 and the REB protocol template.
    ''' </summary>
    Public Shared Sub CreateFormulartyp(ByVal Con As SqlClient.SqlConnection)
        Dim FormTypAdapt As New tblDruck_FormulartypenTableAdapters.Druck_FormulartypenTableAdapter(Con)
        Dim FormTyp As tblDruck_Formulartypen.Druck_FormulartypenDataTable = _
            FormTypAdapt.GetDataBy(1606)

        Dim FormularAdapt As New tblAuftrag_Formular_NeuTableAdapters.Auftrag_Formular_NeuTableAdapter(Con)
        Dim FormDaten As tblAuftrag_Formular_Neu.Auftrag_Formular_NeuDataTable = _
            FormularAdapt.GetDataByFormVorlageNr(1606, 1)

        Dim FormSchachtAdapt As New tblAuftrag_Formular_Druckerschacht_NeuTableAdapters.Auftrag_Formular_Druckerschacht_NeuTableAdapter(Con)
        Dim FormSchachtDaten As tblAuftrag_Formular_Druckerschacht_Neu.Auftrag_Formular_Druckerschacht_NeuDataTable = _
            FormSchachtAdapt.GetDataBy("$GLOBAL$", 1606, 1)

        If FormTyp.Rows.Count = 0 Then
            FormTyp.AddDruck_FormulartypenRow(1606, "Projekt-/Regieauftrag.REB Importprotokoll", "", True, 0)
            FormTypAdapt.Update(FormTyp)
        End If

        If FormDaten.Rows.Count = 0 Then
            FormularAdapt.InsertFormTyp(1, 1606, "$Daten$FORMULAR\AB_REBProtokoll.lst", "", "", 1, 2, "1. Vorlage", 0, "", "", "")
        End If

        If FormSchachtDaten.Rows.Count = 0 Then
            FormSchachtAdapt.InsertQuery("$GLOBAL$", 1, 1606, 1, 99, 1, 1, _
                                                                             "Standard", "Standard", 0, False, False)
            FormSchachtAdapt.InsertQuery("$GLOBAL$", 1, 1606, 1, 99, 2, 99999, _
                                                                             "Standard", "Standard", 0, False, False)

        End If
    End Sub
    ''' <summary>
    ''' Header data counts as exhausted whenever intCurLineKopf is 0.
    ''' </summary>
    Public Overrides Function KopfEOF() As Boolean
        Return Me.intCurLineKopf = 0
    End Function
    Public Overrides Function DetailEOF() As Boolean
        'Sonderbehandlung: Nur Datensätze anzeigen, die nicht verarbeitbare Fehler enthalten
        If Not objAktREBDatei Is Nothing AndAlso intCurLineDetails < objAktREBDatei.Zeilen.Count - 1 Then
            Dim intNächsteVerarbeitbareZeile As Integer = intCurLineDetails + 1
            ' Besides the filter used in NextDetailsatz, a line is skipped only if it is a
            ' clsREBDatenzeile; lines of any other type stop the scan and count as reportable.
            Do While intNächsteVerarbeitbareZeile >= 0 AndAlso _
                     intNächsteVerarbeitbareZeile <= objAktREBDatei.Zeilen.Count - 1 AndAlso _
                     objAktREBDatei.Zeilen(intNächsteVerarbeitbareZeile).Verarbeitet AndAlso _
                     TypeOf (objAktREBDatei.Zeilen(intNächsteVerarbeitbareZeile)) Is clsREBDatenzeile AndAlso _
                     Not objAktREBDatei.Zeilen(intNächsteVerarbeitbareZeile).PositionNichtGefunden AndAlso _
                         objAktREBDatei.Zeilen(intNächsteVerarbeitbareZeile).Fehlercode = 0
                intNächsteVerarbeitbareZeile += 1
            Loop
            ' True only when the scan ran past the last index without finding a line to report.
            Return intNächsteVerarbeitbareZeile > objAktREBDatei.Zeilen.Count - 1
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Counts the lines whose LfdZaehler is 0, independently of the error filter used for
    ''' navigation; returns 0 when there is no file or no line list.
    ''' </summary>
    Public Overrides ReadOnly Property AnzahlDetailRows() As Integer
        Get
            Dim intDetailrows As Integer = 0
            ' Typed as the base line class, so For Each converts each element of Zeilen to
            ' clsBaseREBDatenzeile.
            Dim objZeile As clsBaseREBDatenzeile
            If Not objAktREBDatei Is Nothing AndAlso Not objAktREBDatei.Zeilen Is Nothing Then
                For Each objZeile In objAktREBDatei.Zeilen
                    If objZeile.LfdZaehler = 0 Then
                        intDetailrows += 1
                    End If
                Next objZeile
            End If
            Return intDetailrows
        End Get
    End Property
End Class
