' Merges the open order headers of one customer from KleinteilKopf into a current collective
' invoice process. Start loads the headers of four process kinds in a fixed order, and
' VorgängeEinfügen handles each header row in turn: it writes an optional partial-invoice line,
' copies folders, writes header text lines, copies the source positions and then closes the
' source. All steps share the target process number, the address number and group, and the
' partial-invoice flag that the constructor stores. PositionenInfo_Strukt is a separate pair of
' description and value strings.
Imports System.Data
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO

Imports Quatero.Regie_Utilities

Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Kundendienst.Allgemein
Imports QUATERO.GC_Dateien
Imports quatero.Druckengine.Interfaces
Imports Quatero.Basis.IxmeTo
Imports Quatero.Docbox
Imports Quatero.Docbox.Allgemein

''' <summary>
''' Outer class that holds the nested merge class VorgängeZusammenFassen.
''' </summary>
Public Class RegieTools

    ''' <summary>
    ''' Fügt Leerzeilen und TR Rechnugskopf in vorhandene Positionen ein.
    ''' </summary>
    Public Class VorgängeZusammenFassen
        ''' <summary>
        ''' Address number and group choose which customer's headers GetKopfDataTable selects.
        ''' </summary>
        Private m_AdressNummer As Long
        Private m_AdressGruppe As Quatero.Adressen.Allgemein.AdrGruppe
        ''' <summary>
        ''' Target process that receives all copied positions; it is also written as SammelRgNr into
        ''' each merged header.
        ''' </summary>
        Private m_AktVorgang As String
        Private m_VorgangsArt As Auftragsdaten.VorgangsArten
        ''' <summary>
        ''' When True, every source header gets a TR partial-invoice line before its own header
        ''' text.
        ''' </summary>
        Private m_MitTeilRechnung As Boolean

        ''' <summary>
        ''' Returns all headers of one kind for the stored customer that are still open and marked
        ''' for copying; on any exception it shows the error and returns Nothing, which Start treats
        ''' like an empty result.
        ''' </summary>
        Private Function GetKopfDataTable(ByVal art As Auftragsdaten.VorgangsArten) As DataTable
            Try
                Dim strWhere As String
                ' Gruppe is sent as the integer value of the enum, so group and customer number
                ' must match the stored numeric columns exactly.
                strWhere = " Gruppe=" & CType(m_AdressGruppe, Integer) & " AND KundenNummer=" & m_AdressNummer & " AND Abgeschlossen=0 AND Kopieren<>0"
                ' Headers whose Nummer appears as strKey in PDA_LINK are left out of the merge.
                strWhere = strWhere & " AND Not Exists (Select strKey From PDA_LINK WHERE PDA_Link.strkey= KleinteilKopf.Nummer)"
                ' The kind filter uses the enum's integer value, so one call returns one kind
                ' only.
                Return RegieAuftrag.SqlConnector.GetData("Select * FROM KleinteilKopf WHERE (Art=" & CType(art, Integer) & ") AND " & strWhere)
            Catch exp As Exception
                MsgBox(exp.ToString)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Leerzeilen Positionsarray Baustelleninfos einfügen
        ''' </summary>
        Private Sub TeilrechnungEinfügen(ByRef PosDatenTarget As Quatero.RegieDaten.Positionsdaten, ByVal dataRowSource As DataRow, ByVal VonPos As String, ByVal BisPos As String)

            ' AddArtikel("AP") opens a new position first; all later field settings belong to that
            ' position until DatenSchreiben stores it.
            Dim s As String
            PosDatenTarget.AddArtikel("AP")

            ' Kennziffer "TR" marks this line as a partial-invoice header that carries the
            ' VonPos/BisPos range.
            PosDatenTarget.Kennziffer = "TR"
            ' Text1 names the source kind with its own document number; Baustelle, Adresse and any
            ' other kind give an empty Text1.
            Select Case CType(dataRowSource("Art"), Auftragsdaten.VorgangsArten)
                Case Auftragsdaten.VorgangsArten.Lieferschein
                    s = "Lieferschein: " & UtilString.NZ(dataRowSource("LieferscheinNummer"))
                Case Auftragsdaten.VorgangsArten.Arbeitsauftrag
                    s = "Arbeitsauftrag: " & UtilString.NZ(dataRowSource("ArbeitsAuftragsNummer"))
                Case Auftragsdaten.VorgangsArten.Wartungsrechnung
                    s = "Wartungsrechnung: " & UtilString.NZ(dataRowSource("RechnungNummer"))
                Case Auftragsdaten.VorgangsArten.WartungsAuftrag
                    s = "Wartungsauftrag: " & UtilString.NZ(dataRowSource("WartungsAuftragsNummer"))
                Case Else
                    s = ""
            End Select
            PosDatenTarget.Text1 = s
            PosDatenTarget.Text2 = ""
            PosDatenTarget.Text3 = ""
            ' The range arrives as strings and is converted back to integers, so a caller must
            ' pass numeric text.
            PosDatenTarget.VonPos = CType(VonPos, Integer)
            PosDatenTarget.BisPos = CType(BisPos, Integer)
            PosDatenTarget.Stueck = 0
            PosDatenTarget.Vk1 = 0
            PosDatenTarget.Vk2 = 0
            PosDatenTarget.DatenSchreiben()

        End Sub


        ''' <summary>
        ''' Fügt die Baustelleninfo ein, wenn Baustellen in Auftrag und Wartungs Aufträgen berücksichtigt werden sollen.
        ''' </summary>
        Private Sub ArbeitsStelleInPosEinfügen(ByRef PosDatenTarget As Quatero.RegieDaten.Positionsdaten, ByVal dataRowSource As DataRow)
            ' Adds job-site text only when the global setting SammelRechungMitBaustelle is on and
            ' the source is an Arbeitsauftrag or WartungsAuftrag.
            Dim Art As Auftragsdaten.VorgangsArten
            Art = CType(dataRowSource("Art"), Auftragsdaten.VorgangsArten)
            If VorgabenVerwalten.globalVorgaben().SammelRechungMitBaustelle Then
                'nur,Wenn nur bei Aufträgenmit noch Baustelle gewünscht
                If (Art = Auftragsdaten.VorgangsArten.Arbeitsauftrag) Or (Art = Auftragsdaten.VorgangsArten.WartungsAuftrag) Then
                    ' The site is printed only when the site customer number differs from the
                    ' invoice customer, because otherwise the address would repeat the invoice
                    ' address.
                    If dataRowSource("KundenNummer") <> dataRowSource("B_KundenNummer") Then
                        Dim str As String
                        ' Builds text such as "Arbeitsstelle: <Anrede>, <Name1>, <Strasse>, <PLZ>
                        ' <Ort>" followed by a line break; missing fields become empty through NZ.
                        str = "Arbeitsstelle: " & UtilString.NZ(dataRowSource("B_Anrede")) & ", " & UtilString.NZ(dataRowSource("B_Name1")) & ", " & UtilString.NZ(dataRowSource("B_Strasse")) & ", " & _
                            UtilString.NZ(dataRowSource("B_PLZ")) & " " & UtilString.NZ(dataRowSource("B_Ort")) & vbNewLine
                        ' This assignment replaces any earlier Langtext, while KopfSatzSchreiben
                        ' later appends its work text after it.
                        PosDatenTarget.Langtext = str
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Writes the header text for one source. When ÜberCFG is True, the whole text comes from
        ''' the Access procedure CfgTextInKleinteile, and none of the positions below is written.
        ''' </summary>
        Private Sub KopfSatzSchreiben(ByRef PosDatenTarget As Quatero.RegieDaten.Positionsdaten, ByRef dataRowSource As DataRow, ByVal Art As Auftragsdaten.VorgangsArten, ByVal ÜberCFG As Boolean)

            If Not ÜberCFG Then
                PosDatenTarget.AddArtikel("AP")
                ' Text1 holds the process number and Text2 holds the kind-specific document
                ' number, but only if that number is not empty; Baustelle and Adresse set neither.
                Select Case Art
                    Case Auftragsdaten.VorgangsArten.Lieferschein
                        PosDatenTarget.Text1 = "Lieferscheinvorgang: " & UtilString.NZ(dataRowSource("Nummer"))
                        If Not IsStringLeer(dataRowSource("LieferscheinNummer")) Then
                            PosDatenTarget.Text2 = "Lieferscheinnummer: " & UtilString.NZ(dataRowSource("LieferscheinNummer"))
                        End If
                    Case Auftragsdaten.VorgangsArten.Baustelle
                    Case Auftragsdaten.VorgangsArten.Adresse
                    Case Auftragsdaten.VorgangsArten.Arbeitsauftrag
                        PosDatenTarget.Text1 = "Vorgang: " & UtilString.NZ(dataRowSource("Nummer"))
                        If Not IsStringLeer(dataRowSource("ArbeitsauftragsNummer")) Then
                            PosDatenTarget.Text2 = "ArbeitsauftragsNummer: " & UtilString.NZ(dataRowSource("ArbeitsauftragsNummer"))
                        End If
                    Case Auftragsdaten.VorgangsArten.WartungsAuftrag
                        PosDatenTarget.Text1 = "Vorgang: " & UtilString.NZ(dataRowSource("Nummer"))
                        If Not IsStringLeer(dataRowSource("WartungsAuftragsNummer")) Then
                            PosDatenTarget.Text2 = "WartungsauftragsNummer: " & UtilString.NZ(dataRowSource("WartungsauftragsNummer"))
                        End If
                    Case Auftragsdaten.VorgangsArten.Wartungsrechnung
                        PosDatenTarget.Text1 = "Wartungsvorgang: " & UtilString.NZ(dataRowSource("Nummer"))
                        If Not IsStringLeer(dataRowSource("RechnungNummer")) Then
                            PosDatenTarget.Text2 = "Rechnungsnummer: " & UtilString.NZ(dataRowSource("RechnungNummer"))
                        End If
                End Select
                ' The date line is added only for invoice dates after 1 Jan 2010, so empty or
                ' default dates give no "vom:" text.
                If UtilDate.NZ(dataRowSource("RechnungsDatum")) > CType("01.01.2010", Date) Then
                    PosDatenTarget.Text3 = "vom: " & UtilDate.NZ(dataRowSource("RechnungsDatum"))
                End If
                ' Site text must be set before DatenSchreiben so that it is stored with this first
                ' header line.
                ArbeitsStelleInPosEinfügen(PosDatenTarget, dataRowSource)
                PosDatenTarget.DatenSchreiben()

                'Zusatzzeile für Arbeitsauftrag
                Dim SammelRechnungMitArbeit As Boolean
                ' A second text line for the work done is written only for Arbeitsauftrag and
                ' WartungsAuftrag, and only when the global setting SammelRechungMitArbeit is on.
                If VorgabenVerwalten.globalVorgaben().SammelRechungMitArbeit Then
                    SammelRechnungMitArbeit = (Art = Auftragsdaten.VorgangsArten.Arbeitsauftrag) Or (Art = Auftragsdaten.VorgangsArten.WartungsAuftrag)
                Else
                    SammelRechnungMitArbeit = False
                End If

                If SammelRechnungMitArbeit Then
                    Dim s As String = ""
                    PosDatenTarget.AddArtikel("AP")
                    ' The new position from AddArtikel needs the site text again, so that the work
                    ' text appended below follows it.
                    ArbeitsStelleInPosEinfügen(PosDatenTarget, dataRowSource)
                    ' The text is built as "Leistung vom: <Termin>. ", then a line break, then the
                    ' work done or, if that is empty, the order remark, then "Erteilt durch:
                    ' <name>" on its own line when given.
                    If Not IsStringLeer(dataRowSource("Termin")) Then
                        s = s & "Leistung vom: " & dataRowSource("Termin") & ". " & vbNewLine
                    End If
                    If Not IsStringLeer(dataRowSource("DurchgeführteArbeiten")) Then
                        s = s & UtilString.NZ(dataRowSource("DurchgeführteArbeiten"))
                    Else
                        s = s & UtilString.NZ(dataRowSource("ArbeitsauftragBemerkung"))
                    End If
                    If Not IsStringLeer(dataRowSource("Erteilt_Durch")) Then
                        s = s & vbNewLine & "Erteilt durch: " & dataRowSource("Erteilt_Durch")
                    End If
                    PosDatenTarget.Langtext = PosDatenTarget.Langtext & s
                    PosDatenTarget.DatenSchreiben()
                End If
            Else
                ' Passes the target process and the source number so that the Access side can
                ' write the configured text into the target.
                Call Quatero.Basis.App.AccessApplication.Run("CfgTextInKleinteile", m_AktVorgang, dataRowSource("Nummer"))
            End If
        End Sub

        ''' <summary>
        ''' Processes every header row of one kind into the target process, in the order the query
        ''' returned them.
        ''' </summary>
        Private Sub VorgängeEinfügen(ByRef dt As DataTable, ByVal art As Auftragsdaten.VorgangsArten)

            ' VonPos and BisPos start at 0 and are passed both to the partial-invoice line and to
            ' DatenKopieren for each source.
            Dim VonPos As Integer = 0
            Dim BisPos As Integer = 0
            Dim NeueSeite As Boolean = True
            Dim NeuerKopf As Boolean = True
            Dim uebertragen As Integer = 0
            Dim strSQL As String = ""

            For Each dataRowSource As DataRow In dt.Rows

                '''''''Teilrechnungskopfsatz einfügen**'
                Dim pos As New RegieDaten.Positionsdaten(Me.m_AktVorgang)

                ' The partial-invoice line is written before the header text, so it comes first in
                ' each source block.
                If m_MitTeilRechnung = True Then
                    Call TeilrechnungEinfügen(pos, dataRowSource, CType(VonPos, String), CType(BisPos, String))
                End If


                '''''''Verzeichnisse kopieren'''
                Try
                    ' A failed folder copy only shows a message; the loop still merges the
                    ' positions and closes the source.
                    AllgemeineFunktionen.KopierVerzeichnis(CType(dataRowSource("Nummer"), String), m_AktVorgang)
                Catch exp As Exception
                    MsgBox(exp.ToString)
                End Try

                ' The global setting SammelRechungTextÜberCFG decides whether the header text is
                ' built here or by the Access procedure.
                KopfSatzSchreiben(pos, dataRowSource, art, VorgabenVerwalten.globalVorgaben().SammelRechungTextÜberCFG)

                ' Copies the positions of the source header (its Nummer) into the target after the
                ' header lines, so they come below them.
                pos.DatenKopieren(CType(dataRowSource("Nummer"), String), VonPos, BisPos, True, 0)

                ' Resets Kopieren and sets Verarbeitet on the copied elements; single quotes are
                ' doubled to keep the SQL literal valid.
                RegieAuftrag.SqlConnector.RunSql("Update KleinteilElemente SET Kopieren=0, Verarbeitet=1 WHERE Kopieren<>0 AND KopfNummer='" & Replace(UtilString.NZ(dataRowSource("Nummer")), "'", "''") & "'")
                ' Closes and locks the source and records the target as SammelRgNr, so a later
                ' GetKopfDataTable call (Abgeschlossen=0, Kopieren<>0) skips it. ABA_Status is the
                ' configured status plus ", VNr:" and the target number, cut to 30 characters.
                RegieAuftrag.SqlConnector.RunSql("Update KleinteilKopf SET SammelRgNr='" & Replace(UtilString.NZ(m_AktVorgang), "'", "''") & "', Kopieren=0, BearbeitungSperren=1, Abgeschlossen=1, ABA_Status='" & Replace(UtilString.Left(VorgabenVerwalten.globalVorgaben().KT_ABA_Status_NachSammelRg & ", VNr:" & UtilString.NZ(m_AktVorgang), 30), "'", "''") & "' WHERE Nummer='" & Replace(UtilString.NZ(dataRowSource("Nummer")), "'", "''") & "'")

            Next dataRowSource

        End Sub

        ''' <summary>
        ''' Runs the merge for Arbeitsauftrag, Wartungsrechnung, Lieferschein and WartungsAuftrag in
        ''' this order, which is also the order of their blocks in the target; a kind with Nothing
        ''' or no rows is skipped.
        ''' </summary>
        Public Sub Start()
            Dim dt As DataTable

            '*********************************************''
            ''''''Arbeitsaufträge einfügen''''''
            '*********************************************''
            dt = GetKopfDataTable(Auftragsdaten.VorgangsArten.Arbeitsauftrag)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                VorgängeEinfügen(dt, Auftragsdaten.VorgangsArten.Arbeitsauftrag)
            End If

            '*********************************************''
            '''''Wartungsrechnungen einfügen''''''
            '*********************************************''
            dt = GetKopfDataTable(Auftragsdaten.VorgangsArten.Wartungsrechnung)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Call VorgängeEinfügen(dt, Auftragsdaten.VorgangsArten.Wartungsrechnung)
            End If

            '*********************************************''
            '''''''Lieferscheinvorgänge einfügen'''
            '*********************************************''
            dt = GetKopfDataTable(Auftragsdaten.VorgangsArten.Lieferschein)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Call VorgängeEinfügen(dt, Auftragsdaten.VorgangsArten.Lieferschein)
            End If
            '*********************************************''
            ''''''Wartungsaufträge einfügen''''''
            '*********************************************''
            dt = GetKopfDataTable(Auftragsdaten.VorgangsArten.WartungsAuftrag)

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Call VorgängeEinfügen(dt, Auftragsdaten.VorgangsArten.WartungsAuftrag)
            End If

        End Sub


        ''' <summary>
        ''' Only stores the parameters; the merge runs when Start is called.
        ''' </summary>
        Public Sub New(ByVal AktuellerVorgang As String, ByVal AdressNummer As Long, ByVal AdressGruppe As Quatero.Adressen.Allgemein.AdrGruppe, ByVal VorgangsArt As Auftragsdaten.VorgangsArten, ByVal MitTeilRechnung As Boolean)
            m_AktVorgang = AktuellerVorgang
            m_AdressNummer = AdressNummer
            m_AdressGruppe = AdressGruppe
            m_VorgangsArt = VorgangsArt
            m_MitTeilRechnung = MitTeilRechnung
        End Sub

    End Class

End Class

''' <summary>
''' Plain holder for a description and its value as strings.
''' </summary>
Public Class PositionenInfo_Strukt
    Public Property Beschreibung() As String
    Public Property Wert() As String
End Class
