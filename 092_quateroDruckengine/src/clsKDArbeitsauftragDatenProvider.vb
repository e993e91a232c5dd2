' Turns one row of a customer-service order header (DrKopf) into the properties a work-order print
' needs, and fills a scratch table with the order's positions for the detail list. Construction
' always passes through the single-argument constructor, which fixes the form number and creates
' the four address objects. The DataRow constructors then call SetAusstattung, which rebuilds
' Adresse1 and loads the addresses that are not suppressed. It then writes position rows into
' tmpRegieDrucktabelle keyed by ProgID and the Sort value, reads them back as DetailDaten, and
' resolves placeholders in the pre, closing and payment texts fetched by GetTextFromDB.
Option Compare Text

Imports Quatero.Druckengine.Interfaces
Imports Quatero.Basis.Datentypen

Public Class clsKDArbeitsauftragDatenProvider

    Inherits clsRegieDatenProvider

    ''' <summary>
    ''' '' Bearbeitung der Dokumentvorlage fuer Arbeitsauftraege
    ''' </summary>
    Public Sub New(ByVal VorlageNr As Integer)
        ' The other constructors reach this one through Me.New, so the form number and the address
        ' objects are set up before any header data is applied.
        MyBase.New(6430, VorlageNr)
        Me.AdrObjekteErstellen()
    End Sub

    Public Sub New(ByVal VorlageNr As Integer,
                   ByVal DrKopf As DataRow)
        ' Passing Nothing leaves objRegieSpezialVars as Nothing for prints built from this
        ' constructor.
        Me.New(VorlageNr, DrKopf, Nothing)
    End Sub

    Public Sub New(ByVal VorlageNr As Integer,
                   ByVal DrKopf As DataRow,
                   ByVal RegieSpezialVars As clsRegieSpezialDruckvariablen)
        Me.New(VorlageNr)
        ' SetAusstattung runs before objRegieSpezialVars is assigned, so the variable definition
        ' it triggers still sees the field as the base constructor left it, not the
        ' RegieSpezialVars passed in.
        Me.SetAusstattung(DrKopf)
        Me.objRegieSpezialVars = RegieSpezialVars
    End Sub

    ''' <summary>
    ''' Creates one clsRegieAdrDaten per address slot, named Adresse1 to Adresse4; SetAusstattung
    ''' later replaces only Adresse1 and reuses the other three objects.
    ''' </summary>
    Friend Overrides Sub AdrObjekteErstellen()
        Me.objAdr1 = New clsBaseProjektRegieDatenProvider.clsRegieAdrDaten("Adresse1")
        Me.objAdr2 = New clsBaseProjektRegieDatenProvider.clsRegieAdrDaten("Adresse2")
        Me.objAdr3 = New clsBaseProjektRegieDatenProvider.clsRegieAdrDaten("Adresse3")
        Me.objAdr4 = New clsBaseProjektRegieDatenProvider.clsRegieAdrDaten("Adresse4")
    End Sub

    Public Overrides Sub DruckVariablenDefinieren(ByVal DatenEmpfänger As IVariablenÜbergabe, ByVal DesignModus As Boolean)
        MyBase.DruckVariablenDefinieren(DatenEmpfänger, DesignModus)
    End Sub

    Public Overrides Sub DruckfelderDefinieren(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignModus As Boolean)
        MyBase.DruckfelderDefinieren(DatenEmpfänger, DesignModus)
    End Sub

    ''' <summary>
    ''' '' Speichert die Ausstattungsdaten eines Kunden
    ''' </summary>
    ''' <param name="DrKopf">1. DataRow der Ausstattungs-Adresstabelle</param>
    ''' <remarks>Hintergrund dieser Methode ist, dass die Parameter EINER Ausstattung einzeln Platzhaltern zugeordnet werden sollen</remarks>
    Public Sub SetAusstattung(ByVal DrKopf As DataRow)

        ' The connection is used only to read the scratch table back into DetailDaten; PHE
        ' collects the print variables that later replace placeholders in the texts.
        Dim DBCe As SqlClient.SqlConnection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
        Dim PHE As clsPlatzhalterErsetzen = New clsPlatzhalterErsetzen

        Me.VorgangNr = UtilString.NZ(DrKopf.Item("KT_VorgangsNr"))
        ' These fields get fixed neutral values because the header row supplies no columns for
        ' them.
        Me.LeerzeilenZwischenPositionen = 0
        Me.AuftragBemerkung = ""
        Me.Skontoziel = 0
        Me.SkontoSatz = 0
        Me.Zahlungsziel = 0
        Me.MWSTArt = Projektauftrag.Datenzugriff.evrovanProjektauftrag.TypMWSTArt.RechnungMitMehrwertsteuer
        ' Paragraph13Rechnung is read before anything in this method sets it, so it reflects
        ' whatever the object already held.
        If Me.Paragraph13Rechnung Then
            Me.MWSTSatzVoll = 0
        Else
            Me.MWSTSatzVoll = 19
        End If

        Me.VorgangStatus = 140

        Me.Gewerk = UtilString.NZ(DrKopf.Item("Gewerk"))
        Me.Sachbearbeiter = UtilString.NZ(DrKopf.Item("Sachbearbeiter"))
        Me.Kostenstelle = UtilString.NZ(DrKopf.Item("KT_Kostenstelle"))
        Me.Konto = ""
        Me.Gegenkonto = ""
        Me.LeistungsDatum = #1/1/1900#
        Me.ErteiltDurch = UtilString.NZ(DrKopf.Item("Erteilt_Durch"))
        Me.ErteiltWie = UtilString.NZ(DrKopf.Item("Erteilt_Wie"))
        Me.ErteiltAm = UtilDate.NZ(DrKopf.Item("Erteilt_Am"), #1/1/1900#)

        Me.AusstattungNummer = UtilInt.NZ(DrKopf.Item("AusstattungsNummer"))
        Dim dttmIntern As Date = UtilDate.NZ(DrKopf.Item("Wunschtermin"), #1/1/1900#)
        ' The same date passed to NZ as fallback is treated here as no date, leaving term and time
        ' empty; any other value is split into short date and short time text in the current
        ' culture.
        If dttmIntern = #1/1/1900# Then
            Me.RegieTermin = ""
            Me.RegieZeit = ""
        Else
            Me.RegieTermin = dttmIntern.ToShortDateString
            Me.RegieZeit = dttmIntern.ToShortTimeString
        End If
        Me.VorherAnrufen = UtilBool.NZ(DrKopf.Item("Vorher anrufen"))
        Me.VorherAnrufenText = IIf(Me.VorherAnrufen, "Ja", "Nein")
        Me.ProjektauftragNr = UtilString.NZ(DrKopf.Item("KT_AuftragsNr"))
        Me.Monteur = UtilString.NZ(DrKopf.Item("Monteur"))
        Me.DurchzuführendeArbeiten = UtilString.NZ(DrKopf.Item("Bemerkung"))
        Me.Rabatt = 0

        Dim TmpAdr1 As New clsBaseProjektRegieDatenProvider.clsRegieAdrDaten("Adresse1")
        ' Adresse1 is rebuilt on every call, so settings from an earlier SetAusstattung do not
        ' carry over; TmpAdr1 refers to the same object, so setting ExterneBemerkungRegie through
        ' it changes objAdr1.
        Me.objAdr1 = TmpAdr1

        'Adresse 1
        If Not Me.Adr1Unterdrücken Then
            ' An address that is suppressed keeps the state it already had; an unsuppressed one
            ' gets manual values priority and its number from the header column used in the
            ' SetAdrNummer call.
            Me.objAdr1.ManuelleWerteHabenVorrang = True
            TmpAdr1.ExterneBemerkungRegie = ""
            Me.objAdr1.SetAdrNummer(1, UtilInt.NZ(DrKopf.Item("Rech_AdrNummer")))
        End If
        'Adresse 2
        If Not Me.Adr2Unterdrücken Then
            Me.objAdr2.ManuelleWerteHabenVorrang = True
            Me.objAdr2.SetAdrNummer(1, UtilInt.NZ(DrKopf.Item("WoBau_AdrNummer")))
            Me.objAdr2.VertretenDurch = ""
        End If
        'Adresse 3
        If Not Me.Adr3Unterdrücken Then
            Me.objAdr3.ManuelleWerteHabenVorrang = True
            Me.objAdr3.SetAdrNummer(1, UtilInt.NZ(DrKopf.Item("AdrNummer")))
            ' TryCast reaches ExterneBemerkungRegie through the clsRegieAdrDaten type that
            ' AdrObjekteErstellen created for Adresse3.
            TryCast(objAdr3, clsBaseProjektRegieDatenProvider.clsRegieAdrDaten).ExterneBemerkungRegie = ""
        End If
        'Adresse 4
        If Not Me.Adr4Unterdrücken Then
            Me.objAdr4.ManuelleWerteHabenVorrang = True
            Me.objAdr4.SetAdrNummer(1, UtilInt.NZ(DrKopf.Item("Post_AdrNummer")))
        End If

        ' These interface fields are cleared so no values from an earlier use of this object reach
        ' the print.
        Me.MareonBarcode = ""
        Me.MareonJobNummer = ""
        Me.Mareon_AuftragsTyp = ""
        Me.Mareon_EPSchlüssel = ""
        Me.Mareon_JobTyp = ""
        Me.Mareon_Mieterschaden = False
        Me.Mareon_Versicherungsfall = False
        Me.Mareon_RealSubUNR = ""

        Me.RegieTerminLfdNr = ""
        Me.RegieZeitspanne = ""
        Me.RegieHistorie = ""
        Me.RegieMesswerte = ""
        Me.DurchgeführteArbeiten = ""


        Me.AusstattungBezeichnung = UtilString.NZ(DrKopf.Item("AusstattungsBezeichnung"))
        Dim dateNeueFälligkeit As Date = UtilDate.NZ(DrKopf.Item("neue Fälligkeit"), #1/1/1900#)
        ' The fallback date again means no due date and yields an empty Neue_Fälligkeit.
        If dateNeueFälligkeit = #1/1/1900# Then
            Me.Neue_Fälligkeit = ""
        Else
            Me.Neue_Fälligkeit = dateNeueFälligkeit.ToShortDateString
        End If
        Me.Fälligkeitsbezeichnung = UtilString.NZ(DrKopf.Item("FälligkeitsBezeichnung"))
        Me.Wartungszeitraum_von = ""
        Me.Wartungszeitraum_bis = ""
        Me.AusstattungBaumID = UtilInt.NZ(DrKopf.Item("BaumID"))
        Me.RegieTerminEnde = Today
        ' Without a process number the title uses Adresse3's number and first name line, which
        ' relies on Adresse3 having been loaded above; with VorgangNr "A-17" the title is
        ' "Kundendienst A-17".
        If UtilString.IsStringLeer(Me.VorgangNr) Then
            Me.Ausgabebezeichnung = "Kundendienst " & UtilString.NZ(objAdr3.AdrNummer) & " " & UtilString.NZ(objAdr3.Name1)
        Else
            Me.Ausgabebezeichnung = "Kundendienst " & Me.VorgangNr
        End If
        'Positionsdaten
        Dim iPosID As Integer = UtilInt.NZ(DrKopf.Item("PositionsID"))
        Dim iSort As Integer = UtilInt.NZ(DrKopf.Item("Sort"))
        ' An Integer has at most eleven characters including sign, so Right(..., 15) always keeps
        ' the whole Sort value, e.g. 52 gives "52"; this text is the VorgangNr used for both the
        ' inserts and the DetailDaten query.
        Dim sVorgangNr As String = UtilString.Right(CStr(iSort), 15)
        Dim CProgID As String = Quatero.Basis.App.Globals.ProgID
        ' Positions are gathered only when the header has a position key and a Sort value above 0;
        ' otherwise the scratch table is not cleared or written.
        If iPosID > 0 AndAlso iSort > 0 Then
            ' The LEFT JOIN keeps positions with no article matching HKZ and order number, their
            ' Artikel_ columns then being NULL; ordering by ZeilenNr leaves the highest line
            ' number in iZeilenNr after the loop.
            Dim dtblPositionen As DataTable =
                Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT k.*, " &
                                                            "a.Text1 As Artikel_Text1, a.Text2 As Artikel_Text2, a.Text3 As Artikel_Text3, " &
                                                            " a.Brutto As Artikel_VK, " &
                                                            "a.MengenEinheit As Artikel_Einheit, " &
                                                            "a.ArtikelNummer As Artikel_ArtikelNummer " &
                                                            " FROM KD_Positionen As k " &
                                                            "LEFT JOIN Artikel As a ON a.HKZ=k.HKZ AND a.BestellNr=k.BestellNummer " &
                                                            " WHERE KopfID=" & CStr(iPosID) &
                                                            " ORDER BY k.ZeilenNr")
            ' Removes all scratch rows of this ProgID before inserting, so rows from an earlier
            ' print do not mix into this one; this runs even when the query returns no positions.
            Quatero.Basis.Datenbank.SqlConnect.RunSql("DELETE FROM tmpRegieDrucktabelle WHERE ProgID='" & Replace(CProgID, "'", "''") & "'")
            If dtblPositionen IsNot Nothing AndAlso dtblPositionen.Rows.Count > 0 Then
                Dim CVorgangNr As String = UtilString.Right(CStr(iSort), 15)
                Dim iZeilenNr As Integer
                Dim iStatusPaket As Boolean = False
                For Each drPos As DataRow In dtblPositionen.Rows
                    Dim oNewRow As New Quatero.Basis.Datenbank.SqlShortInsert("tmpRegieDrucktabelle")
                    iZeilenNr = UtilInt.NZ(drPos.Item("ZeilenNr"))
                    ' Rows with a line number of 0 or less are not inserted, though iZeilenNr
                    ' still takes their value.
                    If iZeilenNr > 0 Then
                        oNewRow.AddFeldWithValue("ProgID", CProgID)
                        oNewRow.AddFeldWithValue("VorgangNr", CVorgangNr)
                        oNewRow.AddFeldWithValue("SortID", iZeilenNr)
                        oNewRow.AddFeldWithValue("LfdNr", iZeilenNr)
                        oNewRow.AddFeldWithValue("Zeilentyp", "0")
                        'Arikeldaten prüfen
                        Dim CNewKurztext As String = ""
                        Dim sArtBez1 As String = UtilString.NZ(drPos.Item("Artikel_Text1"))
                        Dim sArtBez2 As String = UtilString.NZ(drPos.Item("Artikel_Text2"))
                        Dim sArtBez3 As String = UtilString.NZ(drPos.Item("Artikel_Text3"))
                        Dim sKurzt As String = UtilString.NZ(drPos.Item("Kurztext"))
                        'Bezeichnung
                        If UtilString.IsStringLeer(drPos.Item("BestellNummer")) Then
                            sArtBez1 = sKurzt
                            sArtBez2 = ""
                            sArtBez3 = ""
                        End If
                        ' Joins the non-empty texts with line breaks in the order 1, 2, 3; Text1
                        ' "Ventil", an empty Text2 and Text3 "DN15" give "Ventil", a line break,
                        ' then "DN15".
                        If Not UtilString.IsStringLeer(sArtBez1) Then CNewKurztext = sArtBez1
                        If Not UtilString.IsStringLeer(sArtBez2) Then
                            If UtilString.IsStringLeer(CNewKurztext) Then
                                CNewKurztext = sArtBez2
                            Else
                                CNewKurztext &= vbNewLine & sArtBez2
                            End If
                        End If
                        If Not UtilString.IsStringLeer(sArtBez3) Then
                            If UtilString.IsStringLeer(CNewKurztext) Then
                                CNewKurztext = sArtBez3
                            Else
                                CNewKurztext &= vbNewLine & sArtBez3
                            End If
                        End If
                        oNewRow.AddFeldWithValue("Bezeichnung", CNewKurztext)

                        'Menge
                        Dim dblMenge As Double = UtilDouble.NZ(drPos.Item("Menge"))
                        oNewRow.AddFeldWithValue("Menge", dblMenge)
                        'EP
                        Dim dblEP As Double = UtilDouble.NZ(drPos.Item("VK"))
                        ' A position price of 0 falls back to the article's gross price; GP is EP
                        ' times Menge, so EP 12.5 and Menge 4 give 50.
                        If dblEP = 0 Then dblEP = UtilDouble.NZ(drPos.Item("Artikel_VK"))
                        oNewRow.AddFeldWithValue("EP", dblEP)
                        'GP
                        oNewRow.AddFeldWithValue("GP", dblEP * dblMenge)
                        'DruckMenge
                        oNewRow.AddFeldWithValue("DruckMenge", dblMenge.ToString)
                        'DruckEP und DruckGP mit 2 Nachkommastellen. Dazu das Format mit deutschem Kulturraum definieren
                        Dim myDEculture As New System.Globalization.CultureInfo("de-DE")
                        ' A CultureInfo built with New is writable, so its number format can be
                        ' changed: a point as decimal separator, no grouping and two decimals make
                        ' 1234.5 print as "1234.50" whatever the user's culture.
                        Dim myNf As System.Globalization.NumberFormatInfo = myDEculture.NumberFormat
                        myNf.NumberDecimalSeparator = "."
                        myNf.NumberGroupSeparator = ""
                        myNf.NumberDecimalDigits = 2
                        oNewRow.AddFeldWithValue("DruckEP", String.Format(myDEculture, "{0:N}", dblEP))
                        oNewRow.AddFeldWithValue("DruckGP", String.Format(myDEculture, "{0:N}", dblEP * dblMenge))
                        'Einheit
                        oNewRow.AddFeldWithValue("Einheit", UtilString.NZ(drPos.Item("Artikel_Einheit")))
                        'Position
                        oNewRow.AddFeldWithValue("Position", UtilString.Right(CStr(10000 + iZeilenNr), 4))
                        'Paket
                        Dim CControlString As String
                        ' iStatusPaket carries over to the following rows: "A" sets it for that
                        ' row and all after it, "E" clears it already for its own row, so the
                        ' sequence A, x, E marks A and x as package positions but not E.
                        Select Case UtilString.NZ(drPos.Item("Paket"))
                            Case "A"
                                CControlString = "{PaketAnfang}"
                                iStatusPaket = True
                            Case "E"
                                CControlString = "{PaketEnde}"
                                iStatusPaket = False
                            Case Else
                                CControlString = "{}"
                        End Select
                        oNewRow.AddFeldWithValue("IsPaketPos", iStatusPaket)
                        oNewRow.AddFeldWithValue("ControlString", CControlString)
                        oNewRow.AddFeldWithValue("ArtikelNummer", UtilString.NZ(drPos.Item("Artikel_ArtikelNummer")))
                        oNewRow.AddFeldWithValue("BestellNummer", UtilString.NZ(drPos.Item("BestellNummer")))

                        ' Each position is written immediately as its own insert.
                        oNewRow.Execute()
                        oNewRow = Nothing
                    End If
                Next
                'Letzte Zeile erzeugen wg. Zwischensumme
                Dim oEndeRow As New Quatero.Basis.Datenbank.SqlShortInsert("tmpRegieDrucktabelle")
                ' The closing row sorts right after the highest line number read, has LfdNr 0 and
                ' zero amounts, and carries "EndOfPrint" as control string; it is written only
                ' when positions were found.
                oEndeRow.AddFeldWithValue("ProgID", CProgID)
                oEndeRow.AddFeldWithValue("VorgangNr", CVorgangNr)
                oEndeRow.AddFeldWithValue("SortID", iZeilenNr + 1)
                oEndeRow.AddFeldWithValue("LfdNr", 0)
                oEndeRow.AddFeldWithValue("Zeilentyp", "0")
                oEndeRow.AddFeldWithValue("Bezeichnung", "")
                oEndeRow.AddFeldWithValue("Menge", 0)
                oEndeRow.AddFeldWithValue("EP", 0)
                oEndeRow.AddFeldWithValue("GP", 0)
                oEndeRow.AddFeldWithValue("DruckEP", "0")
                oEndeRow.AddFeldWithValue("DruckGP", "0")
                oEndeRow.AddFeldWithValue("Einheit", "")
                oEndeRow.AddFeldWithValue("Position", "")
                oEndeRow.AddFeldWithValue("MWSTSatz", 0)
                oEndeRow.AddFeldWithValue("ArtikelNummer", "")
                oEndeRow.AddFeldWithValue("BestellNummer", "")
                oEndeRow.AddFeldWithValue("ControlString", "EndOfPrint")
                oEndeRow.Execute()
            End If
        End If

        ' Reads the rows back ordered by SortID, exposing LfdNr also as Longkey, with the same
        ' Sort text and ProgID the inserts used.
        Me.DetailDaten = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(DBCe,
                                                                         "SELECT tmpRegieDrucktabelle.*, LfdNr as Longkey FROM tmpRegieDrucktabelle WHERE " &
                                                                         "VorgangNr='" & sVorgangNr & "' AND ProgID='" & Replace(CProgID, "'", "''") & "' ORDER BY SortID")
        ' Fills PHE from the properties set above; it has to run after they are all set and before
        ' the placeholder replacement, or the texts would receive outdated values.
        Me.DruckVariablenDefinieren(PHE, False)
        'Texte aus der DB ziehen
        Me.Vortext = GetTextFromDB(TextArt.Vortext, UtilString.NZ(DrKopf.Item("VorNummer")))
        Me.Schlußtext = GetTextFromDB(TextArt.Schlusstext, UtilString.NZ(DrKopf.Item("SchlussNummer")))
        Me.Zahltext = GetTextFromDB(TextArt.Zahltext, UtilString.NZ(DrKopf.Item("ZahlNummer")))

        'Vortext ersetzen:
        Me.Vortext = PHE.PlatzhalterErsetzen(Me.Vortext)
        ' All three texts are resolved against the same variables collected in PHE.
        Me.Schlußtext = PHE.PlatzhalterErsetzen(Me.Schlußtext)
        Me.Zahltext = PHE.PlatzhalterErsetzen(Me.Zahltext)

    End Sub

    ''' <summary>
    ''' The numeric values are used as Kennung when looking up VorSchlussText.
    ''' </summary>
    Private Enum TextArt
        Vortext = 1
        Schlusstext = 2
        Zahltext = 3
    End Enum

    ''' <summary>
    ''' Returns an empty string without a query when no text number is given; otherwise looks up
    ''' Text by the enum's numeric value and the number, doubling single quotes so the number stays
    ''' one SQL string literal.
    ''' </summary>
    Private Function GetTextFromDB(ByVal Art As TextArt, ByVal TextNummer As String) As String
        If quatero.Basis.Datentypen.UtilString.IsStringLeer(TextNummer) Then
            Return ""
        Else
            Return Quatero.Basis.Datenbank.SqlConnect.DLookUp("Text", "VorSchlussText", "Kennung=" & CStr(Art) & " AND Nummer='" & Replace(TextNummer, "'", "''") & "'")
        End If
    End Function
End Class
