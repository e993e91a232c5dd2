' Creates a work-order transaction in the Regie data from a planner appointment, and opens
' existing transactions by their combined number. The billing address, and the work-site address
' when none is passed, come from the customer's address group 1. Appointment data and the caller's
' order details go to RegieAuftrag.VorgangAnlegen. On success the transaction number plus the
' current appointment number is stored on the appointment, which is then linked. The display
' methods take that combined string and split off its last two characters as the running
' appointment number.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.App
Imports sb = Quatero.Basis.Datentypen.UtilString
Imports sm = Quatero.Basis.Forms.EvrovanMsgBox
Imports sri = Quatero.RegieDaten.VorgabenVerwalten

Public Class tpRegieProvider

    ''' <summary>
    ''' Short form that returns Nothing for a missing appointment and otherwise passes empty order
    ''' details, today's date, no work-site address and equipment number 0.
    ''' </summary>
    Public Function VorgangAnlegen(tm As tpTermin, Optional MeldungAusgeben As Boolean = False) As String
        If tm Is Nothing Then Exit Function
        Return VorgangAnlegen(tm, "", Date.Today, "", Nothing, 0, MeldungAusgeben)
    End Function

    ''' <summary>
    ''' Returns the combined transaction number on success and Nothing when creation fails.
    ''' </summary>
    Public Function VorgangAnlegen(tm As tpTermin, Erteilt_Durch As String, Erteilt_Am As Date, Erteilt_Wie As String _
                                   , ArbeitsstelleAdr As RegieDaten.Anschrift.Arbeitsstelle _
                                   , AusstattungsNummer As Integer _
                                   , Optional MeldungAusgeben As Boolean = False) As String

        Dim RegieAuftrag = New RegieDaten.RegieAuftrag()
        Dim RechnungsAdr = New RegieDaten.Anschrift.Rechnung() With {.KundenNummer = tm.KdNr, .Gruppe = 1}


        ' Group 1 of the appointment's customer supplies the billing address here and, below, the
        ' default work-site address.
        Dim sa As Adresse = New Adresse(tm.KdNr, 1)
        sa.Nachlesen()

        RechnungsAdr.Suchname = sa.SuchName
        RechnungsAdr.Anrede = sa.Anrede
        RechnungsAdr.Name1 = sa.Name1
        RechnungsAdr.Name2 = sa.Name2
        ' The two names are crossed over: the address's zuHänden goes to Name3 and its Name3 goes
        ' to Name4. The same mapping is used for the work-site address.
        RechnungsAdr.Name3 = sa.zuHänden
        RechnungsAdr.Name4 = sa.Name3
        RechnungsAdr.Straße = sa.Strasse
        RechnungsAdr.PLZ = sa.PLZ
        RechnungsAdr.Ort = sa.Ort
        RechnungsAdr.Land = sa.Land
        RechnungsAdr.VertretenDurch = sa.VertretenDurch
        RechnungsAdr.Handy = sa.Handy
        RechnungsAdr.Telefon = sa.Telefon
        RechnungsAdr.Telefax = sa.Fax

        If ArbeitsstelleAdr Is Nothing Then
            ArbeitsstelleAdr = New RegieDaten.Anschrift.Arbeitsstelle() With {.KundenNummer = tm.KdNr, .Gruppe = 1}
            ArbeitsstelleAdr.Suchname = sa.SuchName
            ArbeitsstelleAdr.Anrede = sa.Anrede
            ArbeitsstelleAdr.Name1 = sa.Name1
            ArbeitsstelleAdr.Name2 = sa.Name2
            ArbeitsstelleAdr.Name3 = sa.zuHänden
            ArbeitsstelleAdr.Name4 = sa.Name3
            ArbeitsstelleAdr.Straße = sa.Strasse
            ArbeitsstelleAdr.PLZ = sa.PLZ
            ArbeitsstelleAdr.Ort = sa.Ort
            ArbeitsstelleAdr.Land = sa.Land
            ArbeitsstelleAdr.Handy = sa.Handy
            ArbeitsstelleAdr.Telefon = sa.Telefon
            ArbeitsstelleAdr.Telefax = sa.Fax
        Else
            ' A passed work-site address keeps its own fields. Blank Suchname and Name4 are only
            ' filled when it carries a positive customer number. A zero or negative number is set
            ' to -1.
            If ArbeitsstelleAdr.KundenNummer > 0 Then   'wenns in einer regulären Adresse steht
                Dim saArb As Adresse = New Adresse(tm.KdNr, 1)
                saArb.Nachlesen()

                If sb.IsStringLeer(ArbeitsstelleAdr.Suchname) Then ArbeitsstelleAdr.Suchname = saArb.SuchName
                If sb.IsStringLeer(ArbeitsstelleAdr.Name4) Then ArbeitsstelleAdr.Name4 = saArb.Name3
            Else
                ArbeitsstelleAdr.KundenNummer = -1
            End If
            ' Only a passed address can reach this point with an empty search name, and it then
            ' gets "-".
            If sb.IsStringLeer(ArbeitsstelleAdr.Suchname) Then ArbeitsstelleAdr.Suchname = "-"
        End If
        Dim Termin = New RegieDaten.TerminDaten()

        Termin.Termin = tm.Anfang.ToShortDateString
        Termin.Zeit = tm.Anfang.ToShortTimeString
        Termin.AngestelltenNr = tm.GetAngestelltenNr()
        Termin.Monteur = tm.GetObjekt.Bezeichnung
        Termin.Termin_Art = tm.ProjektId
        Termin.Termin_Dauer = tm.GetDauer()

        Termin.Erteilt_Durch = Erteilt_Durch
        Termin.Erteilt_Am = Erteilt_Am
        Termin.Erteilt_Wie = Erteilt_Wie

        ' The appointment description goes to the work-order remark only when this global setting
        ' is on.
        If sri.globalVorgaben.GetKDBemerkungInArbeitsauftragÜbernehmen Then
            Termin.ArbeitsauftragBemerkung = tm.Beschreibung
        End If
        RegieAuftrag.MonteurNummer = Termin.AngestelltenNr
        RegieAuftrag.MonteurName = Termin.Monteur
        RegieAuftrag.Auftrag.AusstattungsNummer = AusstattungsNummer

        Dim VorgangNr As String

        ' The call creates the transaction as a work order with the billing address, the work-site
        ' address and the appointment data.
        Dim suc = RegieAuftrag.VorgangAnlegen(Quatero.RegieDaten.RegieAuftrag.RegieArten.Arbeitsauftrag,
                                                      VorgangNr, "",
                                                      False, "",
                                                      RechnungsAdr,
                                                      ArbeitsstelleAdr,
                                                      Nothing,
                                                      Nothing,
                                                      "",
                                                      Termin,
                                                      True, False, False)
        If suc Then
            ' The current appointment number is appended to the transaction number. The display
            ' methods later split the last two characters back off, so a combined value of
            ' "4711203" becomes "47112" and "03".
            tm.VorgangNr = RegieAuftrag.VorgangsNummer & RegieAuftrag.Auftrag.AktuelleTerminNr

            ' The link between appointment and Regie data is created only after VorgangNr is set,
            ' and only on success.
            tm.TerminRegieVerknüpfungAnlegen()

            If MeldungAusgeben Then
                sm.Show(String.Format("Auftrag '{0}' wurde erfolgreich angelegt.",
                                       tm.VorgangNr),
                                       Basis.Forms.EvrovanMsgBoxStyle.PictureExclamation Or Basis.Forms.EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "Terminplaner", "AuftragAnlegenOK", "Terminplaner - Auftrag Anlegen")
            End If


            Return tm.VorgangNr
        End If
        Return Nothing
    End Function


    Public Shared Sub VorgangRegieNeuAnzeigen(VorgangNr_MitLfdNr As String)
        If sb.IsStringLeer(VorgangNr_MitLfdNr) Then Exit Sub
        ' A non-empty string shorter than two characters makes Substring throw
        ' ArgumentOutOfRangeException.
        Dim VorgangNr As String = VorgangNr_MitLfdNr.Substring(0, VorgangNr_MitLfdNr.Length - 2)
        Dim VorgangTerminLfdNr As String = sb.Right(VorgangNr_MitLfdNr, 2)
        VorgangRegieNeuAnzeigen(VorgangNr, VorgangTerminLfdNr)
    End Sub


    Public Shared Sub VorgangAnzeigen(VorgangNr_MitLfdNr As String)
        If sb.IsStringLeer(VorgangNr_MitLfdNr) Then Exit Sub
        Dim VorgangNr As String = VorgangNr_MitLfdNr.Substring(0, VorgangNr_MitLfdNr.Length - 2)

        ' Outside test mode the Access procedure receives only the transaction number, without the
        ' running number. In test mode the Regie view opens instead.
        If Not IsTest Then
            AccessApplication.Run("KleinteileBearbeiten_Termin", VorgangNr)
        Else
            Dim VorgangTerminLfdNr As String = sb.Right(VorgangNr_MitLfdNr, 2)
            VorgangRegieNeuAnzeigen(VorgangNr, VorgangTerminLfdNr)
        End If
    End Sub

    ''' <summary>
    ''' Opens the transaction at the given appointment through the AuftragWebService program part.
    ''' </summary>
    Private Shared Sub VorgangRegieNeuAnzeigen(VorgangNr As String, VorgangTerminLfdNr As String)
        Dim tpRegCon = New tpRegieConnect()
        tpRegCon.RegieAuftragStarten(VorgangNr, VorgangTerminLfdNr, tpRegieConnect.Programmteil.AuftragWebService)
    End Sub
End Class
