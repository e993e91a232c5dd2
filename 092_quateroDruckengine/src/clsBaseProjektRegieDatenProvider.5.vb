' Supplies a print engine with report data for a project Regie order. One routine registers named
' Mareon, Arbeitsstelle, Ausstattung, Regie and Bestellung variables from the class's members on
' an IVariablenÜbergabe receiver. Another streams the preamble text row by row into a
' clsLLDruckDatenEmpfänger: it resets its fields, splits the text at page-break markers, ends each
' piece with DruckZeileAbschließen, and calls LLPrint after pieces that had a marker behind them.
' Option Compare Text makes plain string comparisons here case-insensitive. A third, overridable
' hook is empty in this base class.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.vorgaben
Imports Quatero.ProjektRegieauftrag.Basis
Imports quatero.Druckengine.Interfaces


Partial Public MustInherit Class clsBaseProjektRegieDatenProvider
    Inherits clsBaseLLDatenProvider


    'Aus sysFunctionen
    '############################################################################
    '******************** Platzhalter Deklaration  ***************************
    '############################################################################



#Region "Zusätzliche Variablen mit Member Feldern"


    'Ausstattung


    Private Sub DefineRegieVariablen(ByVal DatenEmpfänger As IVariablenÜbergabe, ByVal DesignModus As Boolean)
        'Wird nur Design-Mode aufgerufen

        'Mareon ZUSÄTZLICHE LISTENELEMENTE
        DatenEmpfänger.SetVariable("Mareon.Barcode", MareonBarcode, "Mareon.Barcode")
        ' Only the first two Mareon entries pass a third argument repeating the variable name. The
        ' fourth argument True is passed for RealSubUNR and for the ErteiltAm, ErteiltDurch and
        ' ErteiltWie group; its effect is defined by the receiver.
        DatenEmpfänger.SetVariable("Mareon.Jobnummer", MareonJobNummer, "Mareon.Jobnummer")
        DatenEmpfänger.SetVariable("Mareon.Mieterschaden", Mareon_Mieterschaden)
        DatenEmpfänger.SetVariable("Mareon.Versicherungsfall", Mareon_Versicherungsfall)
        DatenEmpfänger.SetVariable("Mareon.RealSubUNR", Mareon_RealSubUNR, , True)
        DatenEmpfänger.SetVariable("Mareon.Auftragstyp", Mareon_AuftragsTyp)
        DatenEmpfänger.SetVariable("Mareon.Jobtyp", Mareon_JobTyp)
        DatenEmpfänger.SetVariable("Mareon.EPSchlüssel", Mareon_EPSchlüssel)

        'Variable mit Member-Feldern
        DatenEmpfänger.SetVariable("Arbeitsstelle.DatumAusführung", RegieTermin)
        ' Several members are registered under both an Arbeitsstelle and a Regie name
        ' (RegieTermin, DurchzuführendeArbeiten, DurchgeführteArbeiten, Monteur, RegieZeit), so
        ' both names carry the same value.
        DatenEmpfänger.SetVariable("Arbeitsstelle.DatumAuftragserteilung", ErteiltAm)
        DatenEmpfänger.SetVariable("Arbeitsstelle.DurchzuführendeArbeiten", DurchzuführendeArbeiten)
        DatenEmpfänger.SetVariable("Arbeitsstelle.DurchgeführteArbeiten", DurchgeführteArbeiten)
        DatenEmpfänger.SetVariable("Arbeitsstelle.Monteur", Monteur)
        DatenEmpfänger.SetVariable("Arbeitsstelle.ZeitAusführung", RegieZeit)
        'Nicht in Daten vorhanden: Regie.Wartungstermin: Leer,  Auszubildene.Nummer: "ZZZZZ" Regie.ZusätzlicherText: ""
        DatenEmpfänger.SetVariable("Ausstattung.Nummer", AusstattungNummer)
        DatenEmpfänger.SetVariable("Ausstattung.BaumID", AusstattungBaumID)
        DatenEmpfänger.SetVariable("Ausstattung.Bezeichnung", AusstattungBezeichnung)
        DatenEmpfänger.SetVariable("Ausstattung.FälligkeitsBezeichnung", Fälligkeitsbezeichnung)
        DatenEmpfänger.SetVariable("Ausstattung.neue_Fälligkeit", Neue_Fälligkeit)

        DatenEmpfänger.SetVariable("Ausstattung.VorherAnrufenText", VorherAnrufenText)
        DatenEmpfänger.SetVariable("Ausstattung.Wartungszeitraum_bis", Wartungszeitraum_bis)
        DatenEmpfänger.SetVariable("Ausstattung.Wartungszeitraum_von", Wartungszeitraum_von)
        DatenEmpfänger.SetVariable("Ausstattung.Wunschtermin", AusstattungWunschtermin)

        'Nachname, NachnameZuAnrede --> Tabelle Ansprechpartner

        'Regie-Datenbank
        DatenEmpfänger.SetVariable("Regie.DurchzuführendeArbeiten", DurchzuführendeArbeiten)
        DatenEmpfänger.SetVariable("Regie.DurchgeführteArbeiten", DurchgeführteArbeiten)
        DatenEmpfänger.SetVariable("Regie.VortexteHistorie", VortexteHistorie)

        ' ErteiltAm is converted to text with CStr here, whereas
        ' Arbeitsstelle.DatumAuftragserteilung receives the unconverted member.
        DatenEmpfänger.SetVariable("Regie.ErteiltAm", CStr(ErteiltAm), , True)
        DatenEmpfänger.SetVariable("Regie.ErteiltDurch", ErteiltDurch, , True)
        DatenEmpfänger.SetVariable("Regie.ErteiltWie", ErteiltWie, , True)

        DatenEmpfänger.SetVariable("Regie.Leistungsdatum", CStr(LeistungsDatum))
        DatenEmpfänger.SetVariable("Regie.Monteur", Monteur)
        DatenEmpfänger.SetVariable("Regie.ProjektauftragNr", ProjektauftragNr)
        DatenEmpfänger.SetVariable("Regie.TerminLfdNr", RegieTerminLfdNr)

        DatenEmpfänger.SetVariable("Regie.Termin", RegieTermin)
        ' Both end-of-appointment variables come from RegieTerminEnde. This one gives two-digit
        ' day and month with a four-digit year; the Lang variant appends the 24-hour time as
        ' HH:mm.
        DatenEmpfänger.SetVariable("Regie.TerminEnde", Format(RegieTerminEnde, "dd.MM.yyyy"))
        DatenEmpfänger.SetVariable("Regie.TerminEndeLang", Format(RegieTerminEnde, "dd.MM.yyyy HH:mm"))
        DatenEmpfänger.SetVariable("Regie.Zeitspanne", RegieZeitspanne)
        DatenEmpfänger.SetVariable("Regie.Ausstattung", RegieAusstattung)
        DatenEmpfänger.SetVariable("Regie.VorherAnrufen", VorherAnrufenText)
        DatenEmpfänger.SetVariable("Regie.Zeit", RegieZeit)

        DatenEmpfänger.SetVariable("Regie.Messwerte", RegieMesswerte)
        DatenEmpfänger.SetVariable("Regie.Historie", RegieHistorie)

        ' Bestellung
        DatenEmpfänger.SetVariable("Bestellung.Beschreibung", BestellungBeschreibung)
        DatenEmpfänger.SetVariable("Bestellung.Bestelldatum", BestellungBestelldatum)
        DatenEmpfänger.SetVariable("Bestellung.KommissionsNr", BestellungKommissionsNr)
        DatenEmpfänger.SetVariable("Bestellung.Lieferdatum", BestellungLieferdatum)
        DatenEmpfänger.SetVariable("Bestellung.Überwachungsdatum", BestellungÜberwachungsDatum)
        DatenEmpfänger.SetVariable("Bestellung.Überwachungstext", BestellungÜberwachungstext)
        DatenEmpfänger.SetVariable("Bestellung.Datenherkunft", BestellungDatenherkunft)

    End Sub


    '############################################################################
    '******************** DruckDaten ausgeben  ************************************
    '############################################################################

    Friend Overridable Sub VortexteÜbergeben(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger, ByVal DesignMOdus As Boolean)

        '======================================================================
        '   Vortext ausgeben
        '======================================================================

        Dim strText As String
        ' Starting empty means that a suppressed preamble skips the output loop entirely.
        strText = ""

        ' Vortext wird am Ende von RIB Druck nochmal  ausgegebn (wenn Inhalt vorhanden).
        DatenEmpfänger.SetVariable("VortextAusgegeben", "0")

        'Nötig, im Rib Druck wird aktuell auf  SchlußtextAusgegeben  = 1  geprüft (kommt aus dem alten Code, der auf interne Variablen zugreift)
        DatenEmpfänger.SetVariable("SchlußtextAusgegeben", 0)

        ' Fields are cleared before the first preamble row so that values from earlier rows are
        ' not carried into it.
        DatenEmpfänger.SetField("InfoPreis", "")

        DatenEmpfänger.SetField("quatero.ControlString", "{}")

        DatenEmpfänger.SetField("Schlusstext", "")
        DatenEmpfänger.SetField("Zahltext", "")
        DatenEmpfänger.SetField("Zeilentyp", "Vortext")
        ' Every row written by this method goes out with Zeilentyp Vortext, except the GiroCode
        ' row, and with ÜbertragUnterdrücken set to Ja.
        DatenEmpfänger.SetField("ÜbertragUnterdrücken", "Ja")
        If VortextUnterdrücken = False Then
            ' This reads the class member Vortext; the local Vortext declared inside the loop
            ' shadows it only within that block.
            strText = Vortext
        End If

        ' Text that is empty or only whitespace produces no rows at all.
        If Not strText.Trim = "" Then

            ' Text an Seitenvorschüben in Teile zerlegen und Zeile für Zeile ausgeben
            Do

                'Sicher stellen, daß Seitenvorschübe korrekt erkannt werden
                Dim SeitenVorschubNachVortext As Boolean = False
                ' InStr returns a 1-based position, or 0 when the marker is absent. The marker is
                ' tested on the whole remaining text before it is cut, so the flag is true for
                ' every piece that still has a marker after it.
                SeitenVorschubNachVortext = (InStr(strText, "<Seitenvorschub>", CompareMethod.Text) > 0)

                ' The loop ends only once strText is empty, and inside the loop only this
                ' CutBeforeChar call receives strText. Termination therefore depends on this call
                ' shortening strText.
                Dim Vortext As String = UtilString.CutBeforeChar(strText, "<Seitenvorschub>", "l")

                If InStr(Vortext, "<GiroCode>", CompareMethod.Text) > 0 Then 'Zahlkarte enthält ein definiertes Textfeld.

                    ' Nach dem Vortext der GiroCode Text
                    DatenEmpfänger.SetField("Vortext", UtilString.CutBeforeChar(Vortext, "<GiroCode>", "l"))
                    ' When a GiroCode marker is present, three rows are written in this order: the
                    ' text before the marker, an empty row typed GiroCode, and a Vortext row
                    ' holding whatever Vortext contains after the cut.
                    DatenEmpfänger.DruckZeileAbschließen()

                    DatenEmpfänger.SetField("Vortext", "")
                    DatenEmpfänger.SetField("Zeilentyp", "GiroCode")
                    DatenEmpfänger.DruckZeileAbschließen()

                    'Für jede Zeile auch wieder ein Objekt in LL anlegen.
                    DatenEmpfänger.SetField("Zeilentyp", "Vortext")
                    DatenEmpfänger.SetField("Vortext", Vortext)
                    DatenEmpfänger.DruckZeileAbschließen()

                Else

                    DatenEmpfänger.SetField("Vortext", Vortext)
                    DatenEmpfänger.DruckZeileAbschließen()


                End If

                ' LLPrint is called only after a piece that was followed by a page-break marker.
                If SeitenVorschubNachVortext Then DatenEmpfänger.LLPrint()

            Loop While Not strText = ""

        End If

        ' Clears the Vortext field so that later rows do not repeat it. VortextAusgegeben is set
        ' to 1 even when no text was printed.
        DatenEmpfänger.SetField("Vortext", "")
        DatenEmpfänger.SetField("VortextAusgegeben", "1")


    End Sub

    ''' <summary>
    ''' Empty in this base class. Because it is Overridable, a derived class can supply the output;
    ''' otherwise calling it has no effect.
    ''' </summary>
    Friend Overridable Sub RIBVertragTextNachLVAusgeben(ByVal DatenEmpfänger As clsLLDruckDatenEmpfänger)
        'Unwichtig, RIB Vertrag (Viertausend)
    End Sub


#End Region

End Class
