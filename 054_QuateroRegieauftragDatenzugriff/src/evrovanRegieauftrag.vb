' Shared data-access helpers for Regie orders, whose header rows live in KleinteilKopf. They cover
' creating, checking, deleting and copying orders, and price rules for positions. They map order
' statuses to key columns, texts, number ranges and print statuses, merge a Warenkorb into an
' order's positions, fill temporary equipment and measurement tables, and book stock.
' WarenkorbMitAuftragAbgleichen prices each position through Regie_BruttoPreisCheck, which reads
' the order's list multiplier through Get_ListeMulti_Vorgang. CopyAuftragFromDBToDB takes its
' table list from GetRegieauftragTabellen and, between different servers, stages rows through
' CopyAuftragDatasets, SetInsertCommand, SpalteNichtKopieren and ReplacePar. Option Compare Text
' makes every VB string comparison in this file case-insensitive, including the table and column
' name checks.
Option Compare Text
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.IxmeTo
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Collections.ObjectModel

''' <summary>
''' Only Shared members and enums, with no fields, so every call works straight against the database
''' or the objects passed in.
''' </summary>
Public Class evrovanRegieauftrag


    ''' <summary>
    ''' Copies every row of the general Rundungstabelle into Kleinteil_RundungsTabelle for one
    ''' order, in one INSERT ... SELECT. The statement does not remove rows already copied for that
    ''' order, so a second call inserts them again unless a table constraint rejects them.
    ''' </summary>
    Public Shared Sub RundungsTabelleÜbernehmen(ByVal AuftragNr As String)

        Dim mySqlCommand As New SqlClient.SqlCommand
        ' Runs on the connection returned by GetSqlCon, as most commands in this class do.
        mySqlCommand.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon

        mySqlCommand.CommandType = CommandType.Text
        ' Apostrophes are doubled so the order number stays one SQL literal, e.g. A'1 becomes
        ' 'A''1'.
        mySqlCommand.CommandText = "INSERT INTO Kleinteil_RundungsTabelle(AuftragNr,VonWert,AufWert,RundungAuf) SELECT '" & Replace(AuftragNr, "'", "''") & "' AS AuftragNr,VonWert,AufWert,RundungAuf FROM Rundungstabelle"
        mySqlCommand.ExecuteNonQuery()


    End Sub

    ''' <summary>
    ''' Maps a numeric Kennziffer to its two-letter code through late-bound comparisons against
    ''' Integer constants. Every value not listed yields "AP", the same as 50. Example: 121 gives
    ''' "TP", 110 gives "AP".
    ''' </summary>
    Public Shared Function KennzifferSetzen(ByVal Kennziffer As Object) As String

        Select Case Kennziffer
            Case 10
                Return "TR"
            Case 50
                Return "AP"
            Case 60
                Return "LP"
            Case 70
                Return "ZU"
            Case 80
                Return "ZS"
            Case 90
                Return "SV"
            Case 100
                Return "LZ"
            Case 120
                Return "TB"
            Case 121
                Return "TP"
            Case Else
                Return "AP"
        End Select

    End Function

    ''' <summary>
    ''' Finds the sales list price for one position. Normally it is the list price times the order's
    ''' list multiplier, but never below EK. An article setting can skip that step entirely, and an
    ''' article entry for the order's PreisGruppe can restore the incoming price. Example: VKListe
    ''' 10, EK 12, multiplier 1.3 gives 13. With multiplier 1.1 the product is 11, VKListe 10 is not
    ''' above EK either, so 12 is returned.
    ''' </summary>
    Public Shared Function Regie_BruttoPreisCheck(ByVal Vorgaben As quatero.projektRegieauftrag.Basis.clsVorgaben, ByVal Ident As Integer, ByVal KopfNummer As String, ByVal KZ As Integer, ByVal VKListe As Double, ByVal EK As Double, ByVal PreisGruppe As String) As Double

        Dim LagerVKZwang As Double
        ' Keeps the untouched input price so the price-group check at the end can put it back
        ' after the floor rule below changed VKListe.
        LagerVKZwang = VKListe


        ' If NumLeer rejects the article's RegieZuschlagsMultiFest value and the Vorgaben flag
        ' Artikel_ZuschlagsMultiAuchFuerListe is set, the incoming price is returned at once. Both
        ' the multiplier and the price-group check are then skipped.
        If Not UtilDouble.NumLeer(Quatero.Basis.Datenbank.SqlConnect.DLookUp("RegieZuschlagsMultiFest", "Artikel", "Nummer=" & Ident)) AndAlso Vorgaben.Artikel_ZuschlagsMultiAuchFuerListe Then
            Return VKListe
        End If

        Dim UVKMitEKMulti As Double
        ' The multiplier comes from the order's ListeMulti, else the Vorgabe, else 1. SetNachkomma
        ' keeps two decimal places, e.g. 9.99 × 1.15 = 11.4885 becomes 11.49.
        UVKMitEKMulti = UtilDouble.SetNachkomma(VKListe * Get_ListeMulti_Vorgang(KopfNummer, Vorgaben.Regie_MultiListeVorgabe), 2)

        ' Kennziffer 60, which KennzifferSetzen maps to "LP", keeps VKListe exactly as passed in.
        Select Case KZ
            Case 60


            Case Else
                ' Takes the multiplied price if it beats EK. Otherwise it keeps the raw list price
                ' if that beats EK, and only then falls back to EK itself. This matters with a
                ' multiplier below 1: VKListe 10, EK 9, multiplier 0.8 gives 8, so 10 is kept.
                If UVKMitEKMulti > EK Then
                    VKListe = UVKMitEKMulti
                Else
                    If VKListe > EK Then
                    Else
                        VKListe = EK
                    End If
                End If
        End Select

        ' PreisGruppe must not be Nothing, since Trim is called on it. A blank group skips the
        ' lookup.
        If PreisGruppe.Trim <> "" Then
            ' Any ArtikelPreise row for this article and group counts; its contents are not read,
            ' only whether the lookup passes NumLeer.
            If Not UtilDouble.NumLeer(Quatero.Basis.Datenbank.SqlConnect.DLookUp("ArtikelIdent", "ArtikelPreise", "ArtikelIdent=" & Ident & " AND PreisGruppe='" & Replace(PreisGruppe, "'", "''") & "'")) Then
                ' Undoes the multiplier and EK floor by restoring the price the caller passed in.
                VKListe = LagerVKZwang
            End If

        End If
        Return VKListe
    End Function

    ''' <summary>
    ''' Runs the stored procedure Artikel_VK_NachWarengruppen for one address and address group,
    ''' tagged with the program ID. Any exception is shown in a message box and not rethrown, so
    ''' callers cannot tell success from failure.
    ''' </summary>
    Public Shared Sub UGS_Kalkulation_Adressen(ByVal AdrNummer As Integer, ByVal AdrGruppe As Byte)
        Dim myCMD As New SqlClient.SqlCommand

        Try

            With myCMD
                .Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
                .CommandType = CommandType.StoredProcedure
                .CommandText = "Artikel_VK_NachWarengruppen"
                .Parameters.Add(New SqlClient.SqlParameter("@AdrNummer", AdrNummer))
                .Parameters.Add(New SqlClient.SqlParameter("@AdrGruppe", AdrGruppe))
                ' ProgID is declared NVarChar with size 20 instead of leaving the type to
                ' inference from the value.
                .Parameters.Add(New SqlClient.SqlParameter("@ProgID", SqlDbType.NVarChar, 20)).Value = Quatero.Basis.App.Globals.ProgID
                .ExecuteNonQuery()
            End With

        Catch E As Exception
            MsgBox("Fehler UGS_Kalkulation: " & E.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Creates both the BILDER and FILES subfolders of the order folder when asked to, and returns
    ''' the FILES path with a trailing backslash. With AnlegenFallsNichtVorhanden False nothing is
    ''' created, and the path is returned whether or not it exists.
    ''' </summary>
    Public Shared Function GetAuftragBilderPfad(ByVal AuftragNr As String, Optional ByVal AnlegenFallsNichtVorhanden As Boolean = True) As String
        ' GetAuftragPfad is called once for each subfolder. Each call may itself create the order
        ' folder, so the subfolder can always be created below it.
        Dim Pfad As String = GetAuftragPfad(AuftragNr, AnlegenFallsNichtVorhanden) & "BILDER"
        If AnlegenFallsNichtVorhanden AndAlso Not System.IO.Directory.Exists(Pfad) Then System.IO.Directory.CreateDirectory(Pfad)
        Pfad = GetAuftragPfad(AuftragNr, AnlegenFallsNichtVorhanden) & "FILES"
        If AnlegenFallsNichtVorhanden AndAlso Not System.IO.Directory.Exists(Pfad) Then System.IO.Directory.CreateDirectory(Pfad)

        Return Pfad & "\"
    End Function

    Public Shared Function GetAuftragPfad(ByVal AuftragNr As String, Optional ByVal AnlegenFallsNichtVorhanden As Boolean = True) As String
        ' DatenPfad is joined without a separator, so it must end in a backslash. The order number
        ' first goes through MakeValidFileName, giving e.g. <DatenPfad>Regieauftrag\<cleaned
        ' number>.
        Dim Pfad As String = Quatero.Basis.App.ProgPfad.DatenPfad & "Regieauftrag\" & UtilString.MakeValidFileName(AuftragNr)
        If AnlegenFallsNichtVorhanden AndAlso Not System.IO.Directory.Exists(Pfad) Then System.IO.Directory.CreateDirectory(Pfad)

        ' Callers append file or folder names straight after this trailing backslash.
        Return Pfad & "\"
    End Function


    ''' <summary>
    ''' Fallback chain for the order's surcharge multiplier: the stored KleinteilKopf.ZuschlagMulti,
    ''' then MultiVorgabe, then 1. Unlike Get_ListeMulti_Vorgang, the Vorgabe is also passed through
    ''' NZ and NumLeer before 1 is used.
    ''' </summary>
    Public Shared Function Get_ZuschlagMulti_Vorgang(ByVal KopfNummer As String, ByVal MultiVorgabe As Double) As Double
        Dim Multi As Double
        Multi = UtilDouble.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("ZuschlagMulti", "KleinteilKopf", "Nummer='" & Replace(KopfNummer, "'", "''") & "'"))
        ' NumLeer on the NZ result decides whether the stored value counts, so a missing row and a
        ' value NumLeer rejects are handled the same way.
        If UtilDouble.NumLeer(Multi) Then
            Multi = UtilDouble.NZ(MultiVorgabe)
            If UtilDouble.NumLeer(Multi) Then
                Multi = 1
            End If
        End If
        Return Multi
    End Function

    ''' <summary>
    ''' Same idea for the list multiplier, but the Vorgabe is only tested for exactly 0. Example:
    ''' stored value rejected, Vorgabe 0 gives 1, Vorgabe 1.25 gives 1.25. This value feeds
    ''' Regie_BruttoPreisCheck.
    ''' </summary>
    Public Shared Function Get_ListeMulti_Vorgang(ByVal KopfNummer As String, ByVal MultiVorgabe As Double) As Double
        Dim Multi As Double
        Multi = UtilDouble.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("ListeMulti", "KleinteilKopf", "Nummer='" & Replace(KopfNummer, "'", "''") & "'"))
        If UtilDouble.NumLeer(Multi) Then
            If MultiVorgabe = 0 Then
                Return 1
            Else
                Return MultiVorgabe
            End If
        Else
            Return Multi
        End If
    End Function


    ''' <summary>
    ''' Alle Modulspezifischen Keyfelder zurückgeben, damit die haupttabelle... Die Auftragsnummer ist über PrimKeyfeld...
    ''' </summary>
    Public Shared Function GetSonstKeyFeld(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As String
        ' Returns the KleinteilKopf column holding the document number for each Regie status.
        ' Rechnung and Wartungsrechnung share RechnungNummer, and any other status yields "".
        Select Case FürStatus
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAngebot
                Return "AngebotsNummer"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag
                Return "ArbeitsAuftragsNummer"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAuftrag
                Return "AuftragsNummer"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieGutschrift
                Return "GutschriftsNummer"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieLieferschein
                Return "LieferscheinNummer"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieRechnung
                Return "RechnungNummer"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieSammelrechnung
                Return "SammelRgNr"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag
                Return "WartungsAuftragsNummer"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsrechnung
                Return "RechnungNummer"
            Case Else
                Return ""
        End Select
    End Function


    Public Shared Function GetStatusText(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As String
        ' Display word for each Regie status. Statuses outside this list return "", so callers can
        ' test for empty text.
        Select Case FürStatus
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAngebot
                Return "Angebot"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag
                Return "Arbeitsauftrag"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAuftrag
                Return "Auftrag"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieGutschrift
                Return "Gutschrift"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieLieferschein
                Return "Lieferschein"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieRechnung
                Return "Rechnung"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieSammelrechnung
                Return "Sammelrechnung"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag
                Return "Wartungsauftrag"
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsrechnung
                Return "Wartungsrechnung"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Builds a fresh Nummernkreise for the document type of the status. Sammelrechnung is created
    ''' with Beleg.Rechnung, the same as Rechnung. Unlisted statuses return Nothing, which callers
    ''' must check before use.
    ''' </summary>
    Public Shared Function GetCorrectSonstKeyNummernkreisObject(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As Quatero.Basis.Nummernkreise
        Select Case FürStatus
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAngebot
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Angebot)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Arbeitsauftrag)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAuftrag
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Auftrag)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieGutschrift
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Gutschrift)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieLieferschein
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Lieferschein)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieRechnung
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Rechnung)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieSammelrechnung
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Rechnung)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Wartungsauftrag)
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsrechnung
                Return New Quatero.Basis.Nummernkreise(Quatero.Basis.Nummernkreise.Beleg.Wartungsrechnung)
            Case Else
                Return Nothing
        End Select
    End Function


    ''' <summary>
    ''' Reads the counter account from a string Vorgabe whose key is built from the VAT print mode.
    ''' Example: MwstDruck 2 with Art 7 looks up "Regie_GegenKontoInclMwst_Wartung". If that is
    ''' empty, it retries with Art 1, i.e. "Regie_GegenKontoInclMwst". MwstDruck values other than
    ''' 0, 2, 3 and 4 select no key and return "".
    ''' </summary>
    Public Shared Function GetRegieGegenKonto(ByVal MwstDruck As Integer, ByVal Art As Integer) As Object
        Dim Ausgabe As String = "Regie_"
        Dim Wartung As String = ""
        ' Only Art 7 adds the "_Wartung" suffix; every other Art reads the plain key.
        If Art = 7 Then Wartung = "_Wartung"
        GetRegieGegenKonto = ""
        Dim KtNr As String = ""
        Select Case MwstDruck
            Case 0 ' Hauptdruckermwst
                KtNr = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(Ausgabe & "GegenKontoMitMwst" & Wartung)
            Case 2 'Mwst immer inclusive druck
                KtNr = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(Ausgabe & "GegenKontoInclMwst" & Wartung)
            Case 3 'Mwst immer Separat Netto
                KtNr = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(Ausgabe & "GegenKontoOhneMwst" & Wartung)
            Case 4 ' Mwst immer Netto Reversed
                KtNr = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert(Ausgabe & "GegenKontoPara13b" & Wartung)
        End Select
        ' The recursion goes at most one level deep, because the retry uses Art 1 and so has no
        ' suffix. The result is always a String even though the return type is Object.
        If Wartung <> "" And KtNr = "" Then
            KtNr = GetRegieGegenKonto(MwstDruck, 1)
        End If
        GetRegieGegenKonto = KtNr

    End Function


    '''<ADAPT>evrovanProjektauftrag.GetSonstKeyBezeichnung</ADAPT>
    Public Shared Function GetSonstKeyBezeichnung(ByVal FürStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As String
        ' Pure delegation, so the Regie side and the project side share one label per status.
        Return Quatero.Basis.evrovanProjektauftrag.GetSonstKeyBezeichnung(FürStatus)
    End Function

    ''' <summary>
    ''' Deletes the order's rows from twelve tables, each given as a table name and key column pair.
    ''' The statements run one after another with no transaction, so an exception part way leaves
    ''' the tables already handled emptied for this number. The return value is always 0.
    ''' </summary>
    Public Shared Function DeleteRegievorgang(ByVal VorgangNr As String)
        Dim FsTabellen As Array = {New String() {"KleinteilKopf", "Nummer"}, New String() {"KleinteilElemente", "KopfNummer"}, New String() {"KleinteilElemente_Lagerbuchung", "AuftragNr"}, New String() {"Kleinteil_Heatinglabel", "Nummer"}, New String() {"Kleinteil_MWSTSaetze", "KopfNummer"}, _
                                   New String() {"Kleinteil_OÜ_Link", "RegieNummer"}, New String() {"Kleinteil_Positionen_CU", "KopfNummer"}, New String() {"Kleinteil_Positionen_HL", "KopfNummer"}, New String() {"KT_Positionen_DateiLinks", "KopfNummer"}, New String() {"KT_ABA_Termin", "Nummer"}, New String() {"KT_ABA_Online_Stunden", "KopfNummer"}, New String() {"KT_ABA_Notebook", "KopfNummer"}}

        Dim MyCmd As New SqlClient.SqlCommand
        MyCmd.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
        MyCmd.CommandType = CommandType.Text
        ' One parameter serves every statement; only CommandText changes per table.
        MyCmd.Parameters.Add("@Nummer", SqlDbType.NVarChar).Value = VorgangNr

        For Each myElement In FsTabellen
            ' Table and column names come only from the fixed array above, while the order number
            ' travels as the @Nummer parameter.
            MyCmd.CommandText = "DELETE FROM " & myElement(0) & " WHERE " & myElement(1) & "=@Nummer"
            MyCmd.ExecuteNonQuery()
        Next
        Return 0

    End Function
    ''' <summary>
    ''' Inserts a new KleinteilKopf row with multipliers and discount from a fresh clsVorgaben. It
    ''' then loads that order into the caller's clsRegieauftrag, or a new one, adds the address
    ''' objects and applies defaults from the customer address. The header row is already saved when
    ''' the later steps run, so a failure there still leaves the row in the database.
    ''' </summary>
    Public Shared Function RegievorgangAnlegen(ByVal VorgangNr As String, ByVal ZielStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus, ByVal AdrKunde As Integer, ByVal AdrBaustelle As Integer, ByVal Bezeichnung As String, ByVal SonstKey As String, ByVal FillRegieauftragObjekt As clsRegieauftrag) As clsRegieauftrag
        Dim KleinteilKTable As New tblKleinteilKopf.KleinteilKopfDataTable
        Dim myKleinteilKDAta As tblKleinteilKopf.KleinteilKopfRow
        Dim KdKleinteilAutoNum As String = ""
        Dim s_Nummer As String = ""
        Dim AngebotNr As String = ""
        Dim MitarbeiterKuerzel As String = ""
        Dim myRegieAUftrag As clsRegieauftrag
        myRegieAUftrag = FillRegieauftragObjekt

        Dim Regievorgaben As New quatero.projektRegieauftrag.Basis.clsVorgaben


        'Neuer Eintrag, Kopfdaten eintragen
        myKleinteilKDAta = KleinteilKTable.NewKleinteilKopfRow
        myKleinteilKDAta.Nummer = VorgangNr
        myKleinteilKDAta.KundenNummer = AdrKunde
        ' The site customer number is stored only when it differs from the customer. Example:
        ' Kunde 100 with Baustelle 100 stores 0, with Baustelle 200 it stores 200.
        If AdrKunde <> AdrBaustelle Then
            myKleinteilKDAta.B_KundenNummer = AdrBaustelle
        Else
            myKleinteilKDAta.B_KundenNummer = 0
        End If
        ' The target status is stored as the numeric Art of the header, the field
        ' Positionen_Lagerbuchen and GetRegieGegenKonto later test.
        myKleinteilKDAta.Art = ZielStatus
        ' The header gets today's date without a time; the in-memory order below is stamped with
        ' Date.Now instead.
        myKleinteilKDAta.ErfassungsDatum = Date.Today

        ' Left cuts the text to 100 characters and returns "" for Nothing.
        myKleinteilKDAta.InterneInfo = Microsoft.VisualBasic.Left(Bezeichnung, 100)
        ' These defaults become the per-order values that Get_ListeMulti_Vorgang and
        ' Get_ZuschlagMulti_Vorgang later read before any Vorgabe.
        myKleinteilKDAta.ListeMulti = Regievorgaben.Regie_MultiListeVorgabe
        myKleinteilKDAta.ZuschlagMulti = Regievorgaben.Regie_MultiVorgabe
        myKleinteilKDAta.Skonto = Regievorgaben.REGIE_SkontoSatz

        Using myTa As New Quatero.Regieauftrag.Datenzugriff.tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter()
            ' The row has to be added to the table before Update, which then sends it as an
            ' INSERT; the adapter is disposed straight after.
            KleinteilKTable.AddKleinteilKopfRow(myKleinteilKDAta)
            myTa.Update(KleinteilKTable)
        End Using

        ' Reusing the passed object through SetAuftragDaten keeps the caller's references valid
        ' and loads the data of the row just saved.
        If myRegieAUftrag Is Nothing Then
            myRegieAUftrag = New clsRegieauftrag(VorgangNr)
        Else
            myRegieAUftrag.SetAuftragDaten(VorgangNr)
        End If

        'Adressen anlegen
        myRegieAUftrag.CreateAdressObject(1, True)
        ' Address kind 3 (Baustelle in TypRegieAdressarten) is created only for a positive number
        ' that differs from the customer. This matches the B_KundenNummer rule above.
        If AdrBaustelle > 0 AndAlso AdrBaustelle <> AdrKunde Then myRegieAUftrag.CreateAdressObject(3, True)

        myRegieAUftrag.RegieDaten.ErfassungsDatum = Date.Now
        'Defaultwerte laut Adresse
        Try
            ' Any exception while reading the customer or applying its defaults is discarded, so a
            ' missing customer address still returns the created order.
            Dim KdAdr As New Quatero.Adressen.Allgemein.Adresse(AdrKunde, Quatero.Adressen.Allgemein.AdrGruppe.Kunde)
            KdAdr.Nachlesen()
            ' Terminsatzdaten werden hier nicht gebraucht kommen aus Termin
            If myRegieAUftrag.AuftragStatus = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag OrElse myRegieAUftrag.AuftragStatus = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag Then
                myRegieAUftrag.DefaultwerteUebernehmen(KdAdr)
            Else
                myRegieAUftrag.DefaultwerteUebernehmen(KdAdr)
            End If
        Catch ex As Exception
        End Try


        ' The caller's object when one was passed, otherwise the new one.
        Return myRegieAUftrag


    End Function

#Region "Status Numerisch"
    ''' <summary>
    ''' Maps each Regie status to the general status used for printing. Any other value is returned
    ''' unchanged, so project statuses pass straight through.
    ''' </summary>
    Public Shared Function GetStatusFuerDruck(ByVal Regiestatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus) As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus
        Select Case Regiestatus
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAngebot
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieArbeitsauftrag
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.ProjektArbeitsauftrag
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieAuftrag
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieGutschrift
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieLieferschein
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieRechnung
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieSammelrechnung
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.ProjektSammelrechnung
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsauftrag
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.ProjektWartungsauftrag
            Case Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.RegieWartungsrechnung
                Return Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.ProjektWartungsrechnung
            Case Else
                Return Regiestatus
        End Select
    End Function
    ''' <summary>
    ''' Returns the status unchanged.
    ''' </summary>
    Public Shared Function GetStatusFürUnterpos(ByVal S As Integer) As Integer
        Return S
    End Function

#End Region
    ''' <summary>
    ''' Lists the AuftragNr of the customer's project orders with Status 20 whose processing status
    ''' is marked Aktiv. KundenNr 0 returns Nothing rather than an empty table, so callers must
    ''' handle both.
    ''' </summary>
    Public Shared Function GetOffeneProjektauftragAngebote(ByVal KundenNr As Integer) As DataTable
        If KundenNr = 0 Then Return Nothing
        Dim StrSql As String = "SELECT Auftrag.AuftragNr " &
                " FROM (Projekte INNER JOIN Auftrag ON Projekte.ProjektNr = Auftrag.AuftragNr) INNER JOIN Auftrag_BearbeitungsStatus ON Auftrag.BearbeitungsStatus = Auftrag_BearbeitungsStatus.BearbeitungsStatus " &
                " WHERE Auftrag_BearbeitungsStatus.Aktiv <> 0 AND AdrKunde=" & KundenNr & " AND Auftrag.Status=20"

        ' OpenDataset returns a DataSet; only its first table is used.
        Return Quatero.Basis.Datenbank.SqlConnect.OpenDataset(StrSql).Tables(0)


    End Function
    ''' <summary>
    ''' True as soon as a KleinteilKopf row with this exact Nummer exists.
    ''' </summary>
    Public Shared Function AuftragExist(ByVal AuftragNr As String) As Boolean

        Dim myTable As DataTable = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT Nummer FROM KleinteilKopf WHERE Nummer='" & Replace(AuftragNr, "'", "''") & "'").Tables(0)
        Return myTable.Rows.Count > 0

    End Function
    ''' <summary>
    ''' Builds one clsRegieauftrag per header carrying this invoice number, by passing the Nummer to
    ''' its constructor. No match yields an empty list, not Nothing.
    ''' </summary>
    Public Shared Function GetVorgaengeByRechnungNr(ByVal RechnungNr As String) As List(Of clsRegieauftrag)
        Dim myTable As DataTable
        myTable = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT Nummer FROM KleinteilKopf WHERE RechnungNummer='" & Replace(RechnungNr, "'", "''") & "'").Tables(0)

        Dim mRg As New List(Of clsRegieauftrag)
        For Each myRow As DataRow In myTable.Rows
            Dim myRg As clsRegieauftrag = New clsRegieauftrag(CStr(myRow("Nummer")))
            mRg.Add(myRg)
        Next
        Return mRg

    End Function

    ''' <summary>
    ''' The OR ''= term switches off the order filter for an empty VorgangNr. Example: VorgangNr ""
    ''' with RechnungNr "R100" is true if any order carries R100, while VorgangNr "K5" checks only
    ''' order K5.
    ''' </summary>
    Public Shared Function ExistsRechnungsNummer(ByVal VorgangNr As String, ByVal RechnungNr As String) As Boolean
        Dim myTable As DataTable = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM KleinteilKopf WHERE (Nummer='" & Replace(VorgangNr, "'", "''") & "' OR ''='" & Replace(VorgangNr, "'", "''") & "') AND RechnungNummer='" & Replace(RechnungNr, "'", "''") & "'").Tables(0)
        Return myTable.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Same pattern as ExistsRechnungsNummer, for the GutschriftsNummer column.
    ''' </summary>
    Public Shared Function ExistsGutschriftsNummer(ByVal VorgangNr As String, ByVal GutschriftNr As String) As Boolean
        Dim myTable As DataTable = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM KleinteilKopf WHERE (Nummer='" & Replace(VorgangNr, "'", "''") & "' OR ''='" & Replace(VorgangNr, "'", "''") & "') AND GutschriftsNummer='" & Replace(GutschriftNr, "'", "''") & "'").Tables(0)
        Return myTable.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Same pattern again, for LieferscheinNummer.
    ''' </summary>
    Public Shared Function ExistsLieferscheinNummer(ByVal VorgangNr As String, ByVal LieferscheinNr As String) As Boolean
        Dim myTable As DataTable = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM KleinteilKopf WHERE (Nummer='" & Replace(VorgangNr, "'", "''") & "' OR ''='" & Replace(VorgangNr, "'", "''") & "') AND LieferscheinNummer='" & Replace(LieferscheinNr, "'", "''") & "'").Tables(0)
        Return myTable.Rows.Count > 0
    End Function

    ''' <summary>
    ''' Merges a Warenkorb into an existing order. It first deletes the positions the basket marks
    ''' for removal, then updates the referenced positions or creates new ones, pricing each by
    ''' Preispflegeart (modes 1 to 4). New positions are added to the order in one batch at the end.
    ''' Nothing happens when the order may not be edited.
    ''' </summary>
    Public Shared Sub WarenkorbMitAuftragAbgleichen(ByVal Regieauftrag As clsRegieauftrag, ByVal WarenkorbID As Integer, ByVal Preispflegeart As Integer)
        ' Rows(0) is read without a row check, so WarenkorbID must exist in Warenkorb_Kopf.
        Dim WarenkorbTable As DataTable = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT * FROM Warenkorb_Kopf WHERE WarenkorbID=" & WarenkorbID).Tables(0)

        ' Holds the Preispflegeart as text for the SonstDaten entry; its start value is replaced
        ' before it is stored.
        Dim Reserviert As String = "1"

        Dim myCMD As New SqlClient.SqlCommand
        Dim SQLstr As String = ""


        Dim VorgangNr As String = CStr(WarenkorbTable.Rows(0)("VorgangNr"))
        Dim SonstKey As String = CStr(WarenkorbTable.Rows(0)("SonstKey"))
        ' The basket's own status is used only to word the error message below.
        Dim VorgangStatus As Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus = CInt(WarenkorbTable.Rows(0)("VorgangStatus"))


        ' The block is decided by the order object's BearbeitungErlaubt, not by the status stored
        ' with the basket.
        If Not Regieauftrag.BearbeitungErlaubt Then
            'Statusänderung nicht erkannt
            Quatero.Basis.WPF.EvrovanWpfMsgBox.ShowSimple("Die Positionen des Warenkorbs sind dem nicht bearbeitbaren Auftragsstatus " & evrovanProjektauftrag.GetAuftragStatusText(VorgangStatus) & " zugeordnet! Verarbeitung NICHT möglich!" & "" & vbNewLine & SQLstr, "Verarbeitungsfehler", "Ok")
            Exit Sub
        End If
        Reserviert = Preispflegeart.ToString

        ' The chosen price mode is saved with the order before any position changes, as a
        ' Warenkorb_PreispflegeOption SonstDaten entry.
        Quatero.Regieauftrag.Datenzugriff.evrovanRegieauftragSonstigeDaten.SetSonstDaten(Regieauftrag.TableKleinteil_SonstDaten, Regieauftrag.AuftragNr, 0, "", evrovanRegieauftragSonstigeDaten.TypSonstigeRegieDaten.Warenkorb_PreispflegeOption, Reserviert)

        Dim myWarenkorb_Kopf As tblWarenkorb_Kopf.Warenkorb_KopfDataTable
        Dim myWarenkorbDetails As tblWarenkorb_Details.Warenkorb_DetailsDataTable

        Using myTa As New tblWarenkorb_KopfTableAdapters.Warenkorb_KopfTableAdapter
            ' Typed reload of the same header; the position work below runs only if it returns a
            ' row.
            myWarenkorb_Kopf = myTa.GetDataByWarenkorbID(WarenkorbID)
        End Using

        If myWarenkorb_Kopf.Count > 0 Then
            ' Kopfdaten
            Using myTa As New tblWarenkorb_DetailsTableAdapters.Warenkorb_DetailsTableAdapter
                ' Only detail rows with direction "E" are processed.
                myWarenkorbDetails = myTa.GetDataByWarenkorbID_Richtung(WarenkorbID, "E")
            End Using
            ' Positionsdaten in Existierenden Auftrag übertragen

            ' zuerst die zu Löschenden Positionen rausnehmen
            Dim mPos As clsKleinteilElementeEntity
            Dim mPosCollection As Collection = Nothing

            ' First pass, deletions only. A flagged row whose PosReferenznummer matches a
            ' position's Zähler queues the first such position. Rows without a positive reference
            ' point to nothing in the order and are ignored.
            For Each myDetailRow In myWarenkorbDetails
                If myDetailRow.PosLöschen AndAlso Val(myDetailRow("PosReferenznummer")) > 0 Then
                    'Neue Positionen kenn ich bei einem nicht abgeschlossenen Beleg löschen
                    For Each mPos In Regieauftrag.Positionen
                        If mPos.Zähler = Val(myDetailRow("PosReferenznummer")) Then
                            If mPosCollection Is Nothing Then mPosCollection = New Collection
                            mPosCollection.Add(mPos)
                            Exit For
                        End If
                    Next
                End If
            Next
            If Not mPosCollection Is Nothing Then
                ' Deleting after the loop, in one call, keeps Positionen unchanged while it is
                ' being iterated.
                Regieauftrag.Positionen.Delete(mPosCollection)
                mPosCollection = Nothing
            End If


            Dim neuePositions_AddCollection As Collection = Nothing


            ' One search object is set up once for an exact article-number search in the Regie
            ' module and reused for every row.
            Dim SuchRg As New Quatero.Artikel.Suchen.Suche
            SuchRg.AufrufVonModul = Quatero.Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Regie
            SuchRg.SuchIndex = Quatero.Artikel.Daten.ArtikelSuche.SuchIndexe.cnstArtikelNrSuche
            SuchRg.PreisPerBeruecksichtigen = True
            SuchRg.LangTextLesen = True
            SuchRg.RohstoffeLesen = True
            SuchRg.MitKupfer = False
            SuchRg.Suchart = Quatero.Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt

            ' Positionen verarbeiten
            For Each myDetailRow In myWarenkorbDetails
                ' Reset for each row, so a reference that matches no Zähler leaves it Nothing and
                ' skips the price block.
                Dim NeuePos As clsKleinteilElementeEntity = Nothing
                ' Deleted rows were handled in the first pass.
                If myDetailRow.PosLöschen Then Continue For

                ' A positive reference means an existing position, found by its Zähler; otherwise
                ' a new position is built.
                If Val(myDetailRow.PosReferenznummer) > 0 Then
                    For Each mPos In Regieauftrag.Positionen
                        If mPos.Zähler = Val(myDetailRow.PosReferenznummer) Then
                            NeuePos = mPos
                            Exit For
                        End If
                    Next
                Else
                    ' New positions get the order number, the next running Zähler, Kennziffer "AP"
                    ' and no discount.
                    NeuePos = Regieauftrag.Positionen.CreatePosition(False)

                    NeuePos.KopfNummer = Regieauftrag.AuftragNr

                    NeuePos.Zähler = Regieauftrag.GetNeuenLfdZähler

                    NeuePos.Kennziffer = "AP"

                    NeuePos.Rabatt = 0

                    ' The short text is passed through FlattenString with width 40 and vbNewLine
                    ' as the break, then split at carriage returns. Only the first three parts are
                    ' kept, as Text1 to Text3.
                    Dim RedTextGr As String() = UtilString.FlattenString(myDetailRow.Kurztext, 40, vbNewLine, ",.;:-?!").Split(CChar(vbCr))
                    If RedTextGr.Length >= 1 Then NeuePos.Text1 = RedTextGr(0)
                    If RedTextGr.Length >= 2 Then NeuePos.Text2 = RedTextGr(1)
                    If RedTextGr.Length >= 3 Then NeuePos.Text3 = RedTextGr(2)


                    NeuePos.Langtext = myDetailRow.Langtext

                    If neuePositions_AddCollection Is Nothing Then neuePositions_AddCollection = New Collection
                    SuchRg.HKZ = myDetailRow.HKZ
                    ' The order number is wrapped in double quotes as the search term. The article
                    ' ID is linked only if the hit matches both HKZ and BestellNr of the row.
                    SuchRg.Suchbegriff = """" & myDetailRow.BestellNummer & """"
                    SuchRg.StartSatzSuche(False)
                    If Not SuchRg.ArtikelSatz Is Nothing AndAlso SuchRg.ArtikelSatz.HKZ = myDetailRow.HKZ AndAlso SuchRg.ArtikelSatz.BestellNr = myDetailRow.BestellNummer Then
                        NeuePos.HKZ = myDetailRow.HKZ
                        NeuePos.BestellNummer = myDetailRow.BestellNummer
                        NeuePos.ArtikelIdent = SuchRg.ArtikelSatz.ArtikelID
                    End If
                    ' New positions are collected and reach the order only through CopyPositionen
                    ' after the loop.
                    neuePositions_AddCollection.Add(NeuePos)

                End If
                ' Werte übertragen
                If NeuePos IsNot Nothing Then
                    ' Applies to updated and new positions alike.
                    NeuePos.HKZ = myDetailRow.HKZ
                    NeuePos.BestellNummer = myDetailRow.BestellNummer
                    NeuePos.MengenEinheit = myDetailRow.Einheit
                    Dim myMulti As Double
                    Dim UVKFixPreis As Double
                    ' Basket prices refer to PreisBasis units and are divided down to one unit; a
                    ' PreisBasis of 0 counts as 1. Example: NettoPreis 250 with PreisBasis 100
                    ' gives EK 2.5.
                    myMulti = Val(myDetailRow.PreisBasis)
                    ' This is worked out before EK is replaced below, so it rests on the
                    ' position's EK and Vk1 as they stood before this basket row.
                    UVKFixPreis = Regie_BruttoPreisCheck(Regieauftrag.ProjektRegieVorgaben, NeuePos.ArtikelIdent, Regieauftrag.AuftragNr, CInt(NeuePos.Kennziffer), NeuePos.Vk1, NeuePos.EK, Regieauftrag.RegieDaten.PreisGruppe)


                    ' In every listed mode EK and Brutto come from the basket; the modes then
                    ' differ in which prices and multipliers are kept and which are recomputed.
                    If Preispflegeart >= 1 AndAlso Preispflegeart <= 4 Then
                        If myMulti = 0 Then myMulti = 1
                        NeuePos.EK = myDetailRow.NettoPreis / myMulti
                        NeuePos.Brutto = myDetailRow.AngebotsPreis / myMulti
                        ' Mode 1: Vk2 = EK × the order's ZuschlagMulti, Vk1 = the checked list
                        ' price, and both multipliers become Vk1 / EK. Example: EK 2.5,
                        ' ZuschlagMulti 1.4, checked price 4 gives Vk2 3.5, Multi 1.6,
                        ' MultiZuschlag 1.6.
                        If Preispflegeart = 1 Then
                            NeuePos.MultiZuschlag = Regieauftrag.RegieDaten.ZuschlagMulti
                            NeuePos.Vk2 = NeuePos.EK * NeuePos.MultiZuschlag
                            NeuePos.Vk1 = UVKFixPreis
                            If NeuePos.EK <> 0 Then
                                NeuePos.Multi = NeuePos.Vk1 / NeuePos.EK
                                NeuePos.MultiZuschlag = NeuePos.Multi
                            End If

                        ElseIf Preispflegeart = 2 Then
                            ' Mode 2 keeps both sales prices and derives the multipliers from the
                            ' new EK. Example: Vk1 4, Vk2 3.5, EK 2.5 gives Multi 1.6,
                            ' MultiZuschlag 1.4. With EK 0 the multipliers stay as they were.
                            If NeuePos.EK <> 0 Then
                                NeuePos.Multi = NeuePos.Vk1 / NeuePos.EK
                                NeuePos.MultiZuschlag = NeuePos.Vk2 / NeuePos.EK
                            End If
                            'Angebotspreis
                        ElseIf Preispflegeart = 3 Then
                            ' Mode 3 keeps the multipliers and derives the prices. Vk2 uses the
                            ' old MultiZuschlag before it is set to Multi. Example: EK 2.5, Multi
                            ' 1.6, MultiZuschlag 1.4 gives Vk1 4, Vk2 3.5, then MultiZuschlag 1.6.
                            NeuePos.Vk1 = NeuePos.EK * NeuePos.Multi
                            NeuePos.Vk2 = NeuePos.EK * NeuePos.MultiZuschlag
                            NeuePos.MultiZuschlag = NeuePos.Multi
                            'EK Preis
                        End If
                    ElseIf Preispflegeart = 4 Then
                        NeuePos.Vk1 = UVKFixPreis
                        If NeuePos.EK <> 0 Then NeuePos.Multi = NeuePos.Vk1 / NeuePos.EK
                        NeuePos.MultiZuschlag = Regieauftrag.RegieDaten.ZuschlagMulti
                        NeuePos.Vk2 = NeuePos.EK * NeuePos.MultiZuschlag
                        'Einstellungspreis
                    End If

                End If

                ' The basket quantity overwrites Stueck for every row that is not deleted.
                NeuePos.Stueck = myDetailRow.Menge

                ' SuchRg may still hold the hit of an earlier row, so it is reused only when HKZ
                ' and BestellNr match this row; otherwise the same exact search runs again.
                If SuchRg.ArtikelSatz IsNot Nothing AndAlso SuchRg.ArtikelSatz.HKZ = myDetailRow.HKZ AndAlso SuchRg.ArtikelSatz.BestellNr = myDetailRow.BestellNummer Then
                    NeuePos.Para35Anteil = SuchRg.ArtikelSatz.Para35Anteil
                Else
                    SuchRg.HKZ = myDetailRow.HKZ
                    SuchRg.Suchbegriff = """" & myDetailRow.BestellNummer & """"
                    SuchRg.StartSatzSuche(False)
                    If Not SuchRg.ArtikelSatz Is Nothing AndAlso SuchRg.ArtikelSatz.HKZ = myDetailRow.HKZ AndAlso SuchRg.ArtikelSatz.BestellNr = myDetailRow.BestellNummer Then
                        NeuePos.Para35Anteil = SuchRg.ArtikelSatz.Para35Anteil
                    End If
                End If

            Next


            ' Nothing is added when no new positions were collected.
            If Not neuePositions_AddCollection Is Nothing AndAlso neuePositions_AddCollection.Count > 0 Then
                Regieauftrag.Positionen.CopyPositionen(neuePositions_AddCollection, Nothing)
            End If

        Else
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Ausstattung in Tabelle Eintragen die nicht schon da ist
    ''' </summary>
    Public Shared Sub Ausstattung_Tabelle_Fuellen(ByVal VorgangNr As String, ByVal AusstattungsNummer As Integer, ByVal DTAusstattung As quatero.projektRegieauftrag.Basis.TMPPDA_Auswahl_Ausstattung.TMPPDA_Auswahl_AusstattungDataTable, ByVal DTMesswerte As quatero.projektRegieauftrag.Basis.TMPPDA_Auswahl_Messwerte.TMPPDA_Auswahl_MesswerteDataTable, Optional ByVal Notebook As Boolean = False, Optional ByVal NotebookDatenPfad As String = "")
        ' The tables are passed ByVal, so a table created here for Nothing stays local; callers
        ' must pass existing tables to see the rows.
        If DTAusstattung Is Nothing Then
            DTAusstattung = New quatero.projektRegieauftrag.Basis.TMPPDA_Auswahl_Ausstattung.TMPPDA_Auswahl_AusstattungDataTable
        Else
            ' Clearing happens before the AusstattungsNummer and MakroID checks, so those early
            ' exits still return empty tables.
            DTAusstattung.Clear()
        End If
        If DTMesswerte Is Nothing Then
            DTMesswerte = New Quatero.ProjektRegieauftrag.Basis.TMPPDA_Auswahl_Messwerte.TMPPDA_Auswahl_MesswerteDataTable
        Else
            DTMesswerte.Clear()
        End If

        ' The count of this object's Felder decides how many Feld columns are read from each
        ' equipment row.
        Dim MyKd As New Quatero.Kundendienst.Allgemein.KDAusstattung
        Dim myTMPClientAUsstattungsRow As quatero.projektRegieauftrag.Basis.TMPPDA_Auswahl_Ausstattung.TMPPDA_Auswahl_AusstattungRow
        Dim myTMPClientMesswertRow As quatero.projektRegieauftrag.Basis.TMPPDA_Auswahl_Messwerte.TMPPDA_Auswahl_MesswerteRow = Nothing

        Dim Sql As String
        Dim myTree As New Quatero.Kundendienst.Allgemein.KDBaum
        Dim ContractID As String
        Dim MakroNr As Integer
        Dim BaumID As Integer
        Dim ChildID As Integer
        Dim ar As DataTable
        Dim DT As DataTable

        ' Equipment number 0 means no equipment.
        If AusstattungsNummer = 0 Then Exit Sub


        'Daten auf den Client holen

        ContractID = "AnlageID=" & AusstattungsNummer
        ' Without a MakroID the equipment table name cannot be found, so the sub stops after
        ' loading nothing.
        MakroNr = Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("MakroID", "KD_Anlagen", ContractID))
        MyKd.AnlageID = AusstattungsNummer
        If MakroNr = 0 Then Exit Sub

        'Messwerte einlesen
        BaumID = KD_GetBaumIDFromObjektID(Quatero.Kundendienst.Allgemein.KDObjectTyp.Beschreibung, AusstattungsNummer)

        ' Measurements are read only when the equipment has a tree node and that node has a
        ' Messwerte child.
        If BaumID <> 0 Then
            'Es hat Messwerte
            ChildID = Quatero.Kundendienst.Allgemein.KDConnect.GetChildID(BaumID, Quatero.Kundendienst.Allgemein.KDObjectTyp.Messwerte)
            If ChildID <> 0 Then


                Sql = "SELECT * FROM KD_Meßwerte WHERE BaumID=" & ChildID
                ' Newest measurements come first.
                Sql = Sql & " ORDER BY Datum DESC"

                ar = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(Sql).Tables(0)
                For Each R As DataRow In ar.Rows
                    myTMPClientMesswertRow = Nothing
                    ' DTMesswerte was cleared above, so a match can only be a row added earlier in
                    ' this loop. One match is overwritten; several are all removed and replaced by
                    ' a fresh row.
                    Dim myFilteredmesswerte = (From s As Quatero.ProjektRegieauftrag.Basis.TMPPDA_Auswahl_Messwerte.TMPPDA_Auswahl_MesswerteRow In DTMesswerte.Rows Where s.MesswerteID = R.Item("MeßwerteID") Select s).ToList

                    If myFilteredmesswerte.Count = 1 Then
                        myTMPClientMesswertRow = myFilteredmesswerte.First()
                    ElseIf myFilteredmesswerte.Count > 1 Then
                        For Each dRow In myFilteredmesswerte
                            DTMesswerte.RemoveTMPPDA_Auswahl_MesswerteRow(dRow)
                        Next
                        myTMPClientMesswertRow = Nothing
                    End If


                    ' ONLINE MESSWERTE IN TEMPTABELLE KOPIEREN
                    If myTMPClientMesswertRow Is Nothing Then
                        myTMPClientMesswertRow = DTMesswerte.NewTMPPDA_Auswahl_MesswerteRow
                    End If

                    myTMPClientMesswertRow.AusstattungsNummer = AusstattungsNummer
                    myTMPClientMesswertRow.MesswerteID = R.Item("MeßwerteID")
                    myTMPClientMesswertRow.Datum = R.Item("Datum")

                    myTMPClientMesswertRow.Brennstoff = R.Item("Brennstoff")
                    myTMPClientMesswertRow.Abgastemperatur = R.Item("Abgastemperatur")
                    myTMPClientMesswertRow.Raumtemperatur = R.Item("Raumtemperatur")
                    myTMPClientMesswertRow.Kohlendioxyd = R.Item("Kohlendioxyd")
                    myTMPClientMesswertRow.Sauerstoff = R.Item("Sauerstoff")
                    myTMPClientMesswertRow.Rußzahl = R.Item("Rußzahl")
                    myTMPClientMesswertRow.Kohlenmonoxyd = R.Item("Kohlenmonoxyd")
                    myTMPClientMesswertRow.Stickstoffmonoxyd = R.Item("Stickstoffmonoxyd")
                    myTMPClientMesswertRow.Abgasverlust = R.Item("Abgasverlust")
                    myTMPClientMesswertRow.Wirkungsgrad = R.Item("Wirkungsgrad")
                    myTMPClientMesswertRow.Bemerkung = R.Item("Bemerkung")

                    ' Only a newly created, still detached row is added; a reused row is already
                    ' in the table.
                    If myTMPClientMesswertRow.RowState = DataRowState.Detached Then DTMesswerte.AddTMPPDA_Auswahl_MesswerteRow(myTMPClientMesswertRow)

                Next
            End If

        End If

        ' The equipment table name depends on the MakroID, and rows are read in ZeilenNr order.
        Sql = "SELECT * FROM " & Quatero.Kundendienst.Allgemein.KDAusstattungProvider.GetAusstattungsTableName(MakroNr) & " WHERE " & ContractID
        Sql = Sql & " ORDER BY ZeilenNr"

        DT = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(Sql).Tables(0)

        Dim FldNr As Integer
        Dim AllgText As String
        For Each R As DataRow In DT.Rows

            ' Stammdaten der Ausstattung eintragen
            With R

                ' One output row is written per field of each equipment row. Example: 3 fields and
                ' 2 rows give 6 rows, with Spalte 0 to 2 and Zeile taken from ZeilenNr.
                For FldNr = 0 To MyKd.Felder.Count - 1

                    ' Feldwert und Anzahl ermitteln und dann in die Variable FldValue zusammenbauen
                    Dim FldValue As String
                    ' Columns are named Feld1, Feld2 and so on, so Spalte n reads Feld(n+1).
                    ' Semicolons, line breaks and apostrophes become spaces.
                    FldValue = UtilString.NZ(R("Feld" & CStr(FldNr + 1)))
                    FldValue = Replace(FldValue, ";", " ")
                    FldValue = Replace(FldValue, vbCr, " ")
                    FldValue = Replace(FldValue, vbLf, " ")
                    FldValue = Replace(FldValue, "'", " ")

                    ' The row's Bezeichnung is joined with the Wert of the matching MyKd.Felder
                    ' entry and cleaned of the same characters.
                    AllgText = R.Item("Bezeichnung") & " " & MyKd.Felder.ElementAt(FldNr).Wert
                    AllgText = Replace(AllgText, ";", " ")
                    AllgText = Replace(AllgText, vbCr, " ")
                    AllgText = Replace(AllgText, vbLf, " ")
                    AllgText = Replace(AllgText, "'", " ")
                    ' Feld eintragen
                    myTMPClientAUsstattungsRow = DTAusstattung.NewTMPPDA_Auswahl_AusstattungRow
                    myTMPClientAUsstattungsRow.KopfNummer = VorgangNr
                    myTMPClientAUsstattungsRow.AusstattungsNummer = AusstattungsNummer
                    myTMPClientAUsstattungsRow.Zeile = CShort(R.Item("ZeilenNr"))
                    myTMPClientAUsstattungsRow.Spalte = FldNr
                    myTMPClientAUsstattungsRow.Bezeichnung = AllgText
                    myTMPClientAUsstattungsRow.Wert = FldValue

                    ' The equipment's MakroID as text, cut to 20 characters.
                    myTMPClientAUsstattungsRow.AusBezeichnung = Microsoft.VisualBasic.Left(UtilString.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("MakroID", "KD_Anlagen", ContractID)), 20)
                    DTAusstattung.AddTMPPDA_Auswahl_AusstattungRow(myTMPClientAUsstattungsRow)

                Next

            End With
        Next

    End Sub

    ''' <summary>
    ''' Get BaumID from Source table, Typ (Wartungsobjekt, Anlage...)
    ''' </summary>
    Private Shared Function KD_GetBaumIDFromObjektID(ByVal Typ As Integer, ByVal ObjektID As Integer) As Integer
        ' Returns the KD_Baum node for an object type and object ID, passed through UtilInt.NZ.
        ' Callers treat 0 as no node.
        Return Quatero.Basis.Datentypen.UtilInt.NZ(Quatero.Basis.Datenbank.SqlConnect.DLookUp("BaumID", "KD_Baum", "Typ=" & Typ & " AND ObjektID=" & ObjektID))

    End Function


    ''' <summary>
    ''' Reads the order header joined with its appointment rows and runs a CFG export over that
    ''' table, returning the export's text. A header without appointments still gives one row
    ''' because of the LEFT JOIN. The export message returned through mReturnErrorMsg stays local.
    ''' </summary>
    Public Shared Function TerminTexteAufbauen(ByVal AuftragNr As String, Optional ByVal UseCFGExport As Quatero.CFG.Service.CFGVerarbeitungsService = Nothing) As String

        Dim _CFG As Quatero.CFG.Service.CFGVerarbeitungsService = UseCFGExport

        Dim DtAuftragsdaten As DataTable
        'Auftragsdaten lesen
        Dim mReturnErrorMsg As String = ""

        Dim ModulFilename As String = "REGIE_EINFG_KD"

        ' A passed service is reused; otherwise a new one is created for this call.
        If UseCFGExport Is Nothing Then _CFG = New Quatero.CFG.Service.CFGVerarbeitungsService

        DtAuftragsdaten = Quatero.Basis.Datenbank.SqlConnect.OpenDataset("SELECT KleinteilKopf.*, KT_ABA_Termin.Monteur AS T_Monteur, KT_ABA_Termin.Termin as T_Termin, KT_ABA_Termin.LfdNr as T_LfdNr, KT_ABA_Termin.Zeit as T_Zeit," &
                                                                          "KT_ABA_Termin.DurchgeführteArbeiten as T_DurchgeführteArbeiten, KT_ABA_Termin.ArbeitsauftragBemerkung AS T_ArbeitsauftragBemerkung " &
                                                                          " FROM KleinteilKopf LEFT JOIN KT_ABA_Termin ON (KleinteilKopf.Nummer = KT_ABA_Termin.Nummer)" &
                                                                          " WHERE KleinteilKopf.Nummer='" & Replace(AuftragNr, "'", "''") & "' Order By KT_ABA_Termin.Lfdnr").Tables(0)
        ' A REGIE_EINFG_KD source in DatenPfad\CFG, .cs or .CFG, selects the compiled route.
        ' Otherwise the fixed REGIE_EINFG.DLL in AnwendungsPfad is used.
        If System.IO.File.Exists(Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\" & ModulFilename & ".CFG") OrElse System.IO.File.Exists(Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\" & ModulFilename & ".cs") Then
            ' Compiling happens only when no DLL exists under LokalerPfad\CFGDLLS. An existing DLL
            ' is used without comparing it to the source files.
            If Not System.IO.File.Exists(Quatero.Basis.App.ProgPfad.LokalerPfad & "CFGDLLS\" & ModulFilename & ".dll") Then
                ' If both sources exist, the .cs file wins.
                If System.IO.File.Exists(Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\" & ModulFilename & ".cs") Then
                    _CFG.CompileDLL(Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\" & ModulFilename & ".cs")
                Else
                    _CFG.CompileDLL(Quatero.Basis.App.ProgPfad.DatenPfad & "CFG\" & ModulFilename & ".CFG")
                End If
            End If
            Return _CFG.DoExport(Quatero.Basis.App.ProgPfad.LokalerPfad & "CFGDLLS\" & ModulFilename & ".dll", Nothing, DtAuftragsdaten, Nothing, mReturnErrorMsg)
        Else
            ' Old Export mit Dll
            Return _CFG.DoExport(Quatero.Basis.App.ProgPfad.AnwendungsPfad & "REGIE_EINFG.DLL", Nothing, DtAuftragsdaten, Nothing, mReturnErrorMsg)

        End If

    End Function

    Public Enum TypStundenLohnKalkart
        GemeinkostenWieBeiLohnminuten = 0
        SelbstkostenWieBeiLohnminuten
    End Enum

    ''' <summary>
    ''' Welche FEldwerte sollten nicht kopiert werden
    ''' </summary>
    Private Shared Function SpalteNichtKopieren(ByVal TabName As String, ByVal FeldName As String) As Boolean
        ' Zeitmarke and EchterZähler are never copied. For tables whose names contain one of the
        ' three listed names, ID is excluded as well. Example: ("KT_ABA_Online_Stunden", "id") is
        ' true because the name comparison ignores case.
        If FeldName = "Zeitmarke" OrElse FeldName = "EchterZähler" Then Return True
        If InStr(TabName, "KT_Positionen_Dateilinks", CompareMethod.Text) > 0 OrElse InStr(TabName, "KT_ABA_Online_Stunden", CompareMethod.Text) > 0 OrElse InStr(TabName, "Kleinteil_Rundungstabelle", CompareMethod.Text) > 0 Then Return FeldName = "ID"
        Return False
    End Function

    Public Enum TypRegieAdressarten
        ''' <summary>
        ''' Kunde is 1, so Bauherr 2, Baustelle 3 and Postanschrift 4. RegievorgangAnlegen passes
        ''' the literals 1 and 3.
        ''' </summary>
        Kunde = 1
        Bauherr
        Baustelle
        Postanschrift
    End Enum


    ''' <summary>
    ''' Copies an order table by table into the target database under ZielAuftragNr. Each table's
    ''' source rows are staged in a temp table in the target database, the key is rewritten there,
    ''' the target's existing rows for ZielAuftragNr are deleted, and the staged rows are inserted.
    ''' Copying onto an existing number replaces that order's rows table by table.
    ''' </summary>
    Public Shared Sub CopyAuftragFromDBToDB(ByVal QuellCon As SqlClient.SqlConnection, ByVal ZielCon As SqlClient.SqlConnection,
                                            ByVal QuellDB As String, ByVal QuellAuftragNr As String,
                                            ByVal ZielDB As String, ByVal ZielAuftragNr As String,
                                            ByVal Entsperren As Boolean, ByVal KostenüberwachungKopieren As Boolean,
                                            ByVal AdrKundeKopieren As Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypProjektAdrKopieroption,
                                            ByVal AdrProjektKopieren As Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypProjektAdrKopieroption,
                                            ByVal AdrBauherrKopieren As Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypProjektAdrKopieroption,
                                            ByVal AdrPostanschriftKopieren As Quatero.ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypProjektAdrKopieroption,
                                            ByVal LetztEingegebeneAdrNummer As Integer, ByVal ROWGUIDsErhalten As Boolean
                                           )

        ' Every statement of this command runs on ZielCon, so unqualified temp table names resolve
        ' in the target database.
        Dim mySqlCommand As New SqlClient.SqlCommand

        Dim mySqlCommand2 As SqlClient.SqlCommand = Nothing
        ' Table list with document numbers and cost-centre tables included; KleinteilKopf comes
        ' first.
        Dim ProjektTabellen As Collection(Of quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle) = GetRegieauftragTabellen(True, True, True)

        Dim objT As quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle
        Dim CleanOnExit As Boolean
        Dim TableCloneError As Boolean
        Dim FelderNamen As String
        Dim FelderNamen2 As String
        Dim FelderUpdateStatement As String

        ' Projekt
        Dim ImportTabelle As New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Adressen", "", {""}, {""})
        TableCloneError = False

        FelderNamen = ""
        FelderNamen2 = ""
        FelderUpdateStatement = ""

        mySqlCommand.Connection = ZielCon
        mySqlCommand.CommandType = CommandType.Text

        CleanOnExit = True

        For Each objT In ProjektTabellen
            If CleanOnExit Then
                TableCloneError = False
                ' On the same server one SELECT INTO with database-qualified names copies straight
                ' across databases. Otherwise rows travel through CopyAuftragDatasets.
                If QuellCon.DataSource = ZielCon.DataSource Then
                    ' Zuerst leeren wenn eine Tabelle Doppelt erzeugt werden
                    Try
                        ' Drops a temp table left by an earlier run; the error when none exists is
                        ' ignored.
                        mySqlCommand.CommandText = "DROP TABLE " & ZielCon.Database & ".dbo." & objT.GetTempName
                        mySqlCommand.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    Try
                        ' For the cost-centre tables only rows with Art 'R' are staged.
                        If objT.ReinerTabellenName = "Projekt_Kostenstellen" OrElse objT.ReinerTabellenName = "Projekt_Kostenstellen_Kopf" Then
                            mySqlCommand.CommandText = "SELECT * INTO " & ZielCon.Database & ".dbo." & objT.GetTempName & " FROM " & QuellCon.Database & ".dbo." & objT.TabellenName & " WHERE Art='R' AND " & objT.FeldAuftragNr & "='" & Replace(QuellAuftragNr, "'", "''") & "'"
                        Else
                            mySqlCommand.CommandText = "SELECT * INTO " & ZielCon.Database & ".dbo." & objT.GetTempName & " FROM " & QuellCon.Database & ".dbo." & objT.TabellenName & " WHERE " & objT.FeldAuftragNr & "='" & Replace(QuellAuftragNr, "'", "''") & "'"
                        End If

                        mySqlCommand.ExecuteNonQuery()
                    Catch ex As Exception
                        ' A failed staging skips the update, delete and insert for this table
                        ' only, so the target keeps its rows for that table.
                        TableCloneError = True
                    End Try

                Else
                    ' Exceptions from this path are not caught here and end the whole copy.
                    CopyAuftragDatasets(objT, QuellCon, ZielCon, QuellAuftragNr)

                End If
                If Not TableCloneError Then
                    ' On the same server the copied header also gets the server's current date as
                    ' ErfassungsDatum; the cross-server path keeps the source date.
                    If objT.ReinerTabellenName = "KleinteilKopf" AndAlso QuellCon.DataSource = ZielCon.DataSource Then
                        'Arbeitsaufträge mit der Rechnundungsnummer kopieren
                        mySqlCommand.CommandText = "UPDATE " & objT.GetTempName & " SET " & objT.FeldAuftragNr & "='" & Replace(ZielAuftragNr, "'", "''") & "',ErfassungsDatum=GetDate()"
                    Else
                        mySqlCommand.CommandText = "UPDATE " & objT.GetTempName & " SET " & objT.FeldAuftragNr & "='" & Replace(ZielAuftragNr, "'", "''") & "'"
                    End If
                    mySqlCommand.ExecuteNonQuery()

                    ' Existing target rows go before the insert. For cost-centre tables only Art
                    ' 'R' rows are deleted, so other rows under the same ProjektNr stay.
                    If objT.ReinerTabellenName = "Projekt_Kostenstellen" OrElse objT.ReinerTabellenName = "Projekt_Kostenstellen_Kopf" Then
                        mySqlCommand.CommandText = "DELETE FROM " & objT.TabellenName & " WHERE Art='R' AND " & objT.FeldAuftragNr & "='" & Replace(ZielAuftragNr, "'", "''") & "'"
                    Else
                        mySqlCommand.CommandText = "DELETE FROM " & objT.TabellenName & " WHERE " & objT.FeldAuftragNr & "='" & Replace(ZielAuftragNr, "'", "''") & "'"
                    End If
                    mySqlCommand.ExecuteNonQuery()

                    ' Builds the column lists for the temp table, leaving out Zeitmarke, and
                    ' rowguid as well unless ROWGUIDsErhalten is set.
                    clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement(QuellCon, objT, IIf(ROWGUIDsErhalten, New String() {"Zeitmarke"}, New String() {"Zeitmarke", "rowguid"}), objT.GetTempName, FelderNamen, FelderNamen2, FelderUpdateStatement)


                    ' An empty column list inserts nothing, though the target rows were already
                    ' deleted above.
                    If FelderNamen <> "" Then
                        ' Daten in Produktiven Datensatz kopieren
                        mySqlCommand.CommandText = "INSERT INTO " & objT.TabellenName & "(" & FelderNamen & ") SELECT " & FelderNamen & " FROM " & objT.GetTempName
                        mySqlCommand.ExecuteNonQuery()

                    End If
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Turns a column name into a usable parameter name by replacing spaces, slashes and brackets
    ''' with underscores. Example: "Preis (netto)" becomes "Preis__netto_". Two names differing only
    ''' in these characters map to the same parameter.
    ''' </summary>
    Private Shared Function ReplacePar(ByVal P As String) As String
        Return Replace(Replace(Replace(Replace(P, " ", "_", , , CompareMethod.Text), "/", "_", , , CompareMethod.Text), "(", "_", , , CompareMethod.Text), ")", "_", , , CompareMethod.Text)
    End Function

    ''' <summary>
    ''' Cross-server staging. It creates an empty temp table with the target table's structure,
    ''' reads the source rows through QuellCon, then runs one parameterised INSERT per row into the
    ''' temp table on ZielCon.
    ''' </summary>
    Private Shared Sub CopyAuftragDatasets(ByVal objT As quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle, ByVal QuellCon As SqlClient.SqlConnection, ByVal ZielCon As SqlClient.SqlConnection, ByVal QuellAuftragNr As String)
        ' Daten kopieren
        Dim myQuellDT As DataTable
        Dim myZielDT As DataTable

        Dim myCMD As New SqlClient.SqlCommand

        Try
            ' Zuerst leeren wenn eine Tabelle Doppelt erzeugt werden
        Catch ex As Exception

        End Try
        'Temps sind gelöscht, wenn die richtige angelegt worden ist
        myCMD.CommandType = CommandType.Text
        myCMD.Connection = ZielCon
        ' Temptabelle Anlegen
        myCMD.CommandText = "SELECT TOP 1 * INTO " & objT.GetTempName & " FROM " & objT.TabellenName
        myCMD.ExecuteNonQuery()

        'Temp Tabelle leeren 
        myCMD.CommandText = "DELETE FROM " & objT.GetTempName
        myCMD.ExecuteNonQuery()

        myQuellDT = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(QuellCon, "SELECT * FROM " & objT.TabellenName & " WHERE " & objT.FeldAuftragNr & "='" & Replace(QuellAuftragNr, "'", "''") & "'").Tables(0)
        ' With no source rows the temp table stays empty. The caller still deletes the target rows
        ' for the order, so that table ends up empty for ZielAuftragNr.
        If myQuellDT.Rows.Count <= 0 Then Exit Sub

        'Tempdaten lesen
        myZielDT = Quatero.Basis.Datenbank.SqlConnect.OpenDataset(ZielCon, "SELECT * FROM " & objT.GetTempName & "").Tables(0)

        ' SetInsertCommand replaces myCMD through ByRef with a new command that has no connection,
        ' so the connection is set again on the next line.
        SetInsertCommand(myCMD, objT, True, myQuellDT, myZielDT)
        myCMD.Connection = ZielCon


        'neue Datensätze in richtige Projektdatendank Übertragen 
        For Each myDr As DataRow In myQuellDT.Rows

            ' Parameter Übetragen
            For Each myDC As DataColumn In myQuellDT.Columns
                ' Nicht zu kopierende Spalten müssen nicht übertragen werden
                If SpalteNichtKopieren(objT.TabellenName, myDC.ColumnName) Then
                    Continue For
                End If
                If objT.IgnoreFeld(myDC.ColumnName) Then Continue For
                ' Only columns for which SetInsertCommand made a parameter get a value; each row
                ' overwrites the values of the previous one.
                If myCMD.Parameters.Contains("@" & ReplacePar(myDC.ColumnName)) Then
                    myCMD.Parameters.Item("@" & ReplacePar(myDC.ColumnName)).Value = myDr(myDC.ColumnName)
                End If

            Next

            ' alles kopieren
            myCMD.ExecuteNonQuery()

        Next

    End Sub


    ''' <summary>
    ''' Builds an INSERT for the columns present in both the source and the destination. Ignored and
    ''' non-copy columns are left out, as are TimeSpan, Guid and auto-increment columns. Parameter
    ''' values start from the first source row, so objDTSrc needs at least one row. Destination-only
    ''' numeric columns get a literal 0.
    ''' </summary>
    Private Shared Function SetInsertCommand(ByRef objCmd As SqlClient.SqlCommand, ByVal ZielTabelle As quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle, ByVal ZielIstTempTabelle As Boolean, ByVal objDTSrc As DataTable, ByVal objDTDest As DataTable) As SqlClient.SqlCommand
        Dim strFld As String = ""
        Dim strVal As String = ""


        ' The passed command is replaced, not changed; the caller sees the new one through ByRef.
        objCmd = New SqlClient.SqlCommand
        objCmd.CommandType = CommandType.Text

        Dim ZielTable As String
        If ZielIstTempTabelle Then
            ZielTable = ZielTabelle.GetTempName
        Else
            ZielTable = ZielTabelle.TabellenName
        End If

        For Each myDC As DataColumn In objDTSrc.Columns

            If ZielTabelle.IgnoreFeld(myDC.ColumnName) Then Continue For

            ' Nicht zu kopierende Spalten müssen nicht hinzugefügt werden
            If objDTDest.Columns.Contains(myDC.ColumnName) AndAlso Not SpalteNichtKopieren(ZielTable, myDC.ColumnName) Then
                ' These column types get no parameter, so their destination values come from the
                ' table's own defaults.
                If myDC.DataType <> System.Type.GetType("System.TimeSpan") AndAlso myDC.DataType <> System.Type.GetType("System.Guid") AndAlso Not myDC.AutoIncrement AndAlso Not objDTDest.Columns.Item(myDC.ColumnName).AutoIncrement Then
                    strVal &= "@" & ReplacePar(myDC.ColumnName) & ","
                    strFld &= "[" & myDC.ColumnName & "],"

                    If objDTDest.Columns(myDC.ColumnName).DataType Is GetType(Date) Then

                        If IsDBNull(objDTSrc.Rows(0)(myDC.ColumnName)) Then
                            ' A null date in the first row becomes 30 Dec 1899 as the start value;
                            ' later rows set their own values, including DBNull.
                            objCmd.Parameters.Add(New SqlClient.SqlParameter("@" & ReplacePar(myDC.ColumnName), #12/30/1899#))

                        Else
                            objCmd.Parameters.Add(New SqlClient.SqlParameter("@" & ReplacePar(myDC.ColumnName), CDate(objDTSrc.Rows(0)(myDC.ColumnName))))

                        End If
                    Else
                        objCmd.Parameters.Add(New SqlClient.SqlParameter("@" & ReplacePar(myDC.ColumnName), objDTSrc.Rows(0)(myDC.ColumnName)))

                    End If
                End If
            End If
        Next
        ' Felder die im Ziel da sind, in der Quelle aber nicht mit Nullwerten besetzen
        For Each myDC As DataColumn In objDTDest.Columns
            ' A destination column missing in the source gets 0 only for Integer, Int16, Byte,
            ' SByte, Double and Long. Other types are left out of the INSERT.
            If Not objDTSrc.Columns.Contains(myDC.ColumnName) Then
                Dim myType As Type = myDC.DataType
                If myType = GetType(Integer) OrElse myType = GetType(Int16) OrElse myType = GetType(Byte) OrElse myType = GetType(SByte) OrElse myType = GetType(Double) OrElse myType = GetType(Long) Then
                    strVal &= "0,"
                    strFld &= "[" & myDC.ColumnName & "],"
                End If
            End If
        Next


        ' Drops the trailing comma. With no columns at all the length is -1 and Left throws an
        ' ArgumentException.
        strVal = Microsoft.VisualBasic.Left(strVal, strVal.Length - 1)
        strFld = Microsoft.VisualBasic.Left(strFld, strFld.Length - 1)

        objCmd.CommandText = "INSERT INTO " & ZielTable & " (" & strFld & ") VALUES(" & strVal & ")"

        Return objCmd
    End Function

    ''' <summary>
    ''' Lists the copy definitions: table name, key column and two name arrays passed to
    ''' clsBaseProjektRegieCopyTabelle. RechNrKopieren False defines KleinteilKopf with the document
    ''' number columns in its second array. There are 20 tables always, plus the two cost-centre
    ''' tables when KostenüberwachungKopieren is set.
    ''' </summary>
    Private Shared Function GetRegieauftragTabellen(ByVal AuftragKopieren As Boolean, ByVal RechNrKopieren As Boolean, ByVal KostenüberwachungKopieren As Boolean) As Collection(Of quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle)
        Dim Tabellen As New Collection(Of quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle)
        If RechNrKopieren Then
            Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KleinteilKopf", "Nummer", {""}, {"ID"}))
        Else
            Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KleinteilKopf", "Nummer", {}, {"ID", "RechnungNummer", "LieferscheinNummer", "AngebotsNummer", "Arbeitsauftragsnummer", "Wartungsauftragsnummer", "Auftragsnummer"}))
        End If

        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KleinteilElemente", "KopfNummer", {}, {"ID"}))

        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_Adr", "KopfNummer"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_Bemerkung", "AuftragNr"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_Elemente_SonstDaten", "KopfNummer"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_Heatinglabel", "Nummer"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_OÜ_Link", "RegieNummer"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_Positionen_CU", "KopfNummer"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_Positionen_HL", "KopfNummer"))

        ' The tables with "ID" in the second array include the ones SpalteNichtKopieren also
        ' treats specially.
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_Rundungstabelle", "AuftragNr", {}, {"ID"}))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_SonstDaten", "AuftragNr"))

        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KleinteilElemente_SonstDaten", "KopfNummer"))

        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KT_ABA_Notebook", "KopfNummer"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KT_ABA_Online_Stunden", "KopfNummer", {}, {"ID"}))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KT_ABA_Termin", "Nummer"))


        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KT_Druck_Abschluss", "Nummer"))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KT_Positionen_Dateilinks", "KopfNummer", {}, {"ID"}))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KT_Summen", "Nummer", {}, {"ID"}))
        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("KT_TerminalClient_ABA_Stunden", "KopfNummer"))

        Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Kleinteil_MWSTSaetze", "KopfNummer"))

        ' The cost-centre tables come last and are keyed by ProjektNr, which CopyAuftragFromDBToDB
        ' narrows to Art 'R' rows.
        If KostenüberwachungKopieren Then
            Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Projekt_Kostenstellen", "ProjektNr"))
            Tabellen.Add(New quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle("Projekt_Kostenstellen_Kopf", "ProjektNr"))
        End If

        Return Tabellen

    End Function

    ''' <summary>
    ''' Linear search by ReinerTabellenName, ignoring case; returns the first match or Nothing.
    ''' </summary>
    Private Shared Function GetTabellenItem(ByVal T As Collection(Of quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle), ByVal AName As String) As quatero.projektRegieauftrag.Basis.clsBaseProjektRegieCopyTabelle
        For Each myO In T
            If myO.ReinerTabellenName = AName Then Return myO
        Next
        Return Nothing

    End Function


    ''' <summary>
    ''' Lagerbuchungen anhand von Kleitneil elemente Tabel
    ''' </summary>
    ''' <param name="Regieauftrag">Regieauftrag der Lagerzubuchungen enthält</param>
    Public Shared Function Positionen_Lagerbuchen(ByVal Regieauftrag As Quatero.Regieauftrag.Datenzugriff.clsRegieauftrag, ByVal PosCol As clsKleinteilElementeCollection) As List(Of Integer)
        ' Books stock for positions not yet booked that have a Lagernummer above 0 and an article.
        ' This happens only for Art 1, 2, 3, 4 or 7 with LagerBuchen set. Each non-zero running
        ' number from LagerBuchen is collected and returned; LagerGebucht is only read here.
        Dim LfdNrCol As New List(Of Integer)
        If (Regieauftrag.RegieDaten.Art = 2 OrElse Regieauftrag.RegieDaten.Art = 1 OrElse Regieauftrag.RegieDaten.Art = 3 OrElse
                                                            Regieauftrag.RegieDaten.Art = 7 OrElse Regieauftrag.RegieDaten.Art = 4) AndAlso
                                                            Regieauftrag.RegieDaten.LagerBuchen Then
            Dim Anz As Double
            Dim iLfdNr As Integer
            iLfdNr = 0
            For Each kleinteilKPos In PosCol
                If Not kleinteilKPos.LagerGebucht Then
                    If kleinteilKPos.Lagernummer > 0 AndAlso kleinteilKPos.ArtikelIdent <> 0 Then
                        Anz = kleinteilKPos.Menge
                        ' Outside Art 4, a positive quantity goes into the first quantity and
                        ' store slots, e.g. Menge 3 becomes (3, Lager, 0, 0). Zero or negative
                        ' quantities move negated into the later slots, e.g. -2 becomes (0, 0, 2,
                        ' Lager).
                        If Not Regieauftrag.RegieDaten.Art = 4 Then
                            If Anz > 0 Then
                                ' An empty Kommission is booked as "keine".
                                iLfdNr = ProjektRegieGlobals.LagerBuchen(0, Regieauftrag.AuftragNr, kleinteilKPos.HKZ, kleinteilKPos.BestellNummer, Date.Now, IIf(Regieauftrag.RegieDaten.Kommission <> "", Regieauftrag.RegieDaten.Kommission, "keine"), Anz, kleinteilKPos.Lagernummer, 0, 0, Regieauftrag.ProjektRegieVorgaben.Artikel_LagerEigenenHändlerBuchen)
                            Else
                                iLfdNr = ProjektRegieGlobals.LagerBuchen(0, Regieauftrag.AuftragNr, kleinteilKPos.HKZ, kleinteilKPos.BestellNummer, Date.Now, IIf(Regieauftrag.RegieDaten.Kommission <> "", Regieauftrag.RegieDaten.Kommission, "keine"), 0, 0, -1 * Anz, kleinteilKPos.Lagernummer, Regieauftrag.ProjektRegieVorgaben.Artikel_LagerEigenenHändlerBuchen)

                            End If
                        Else
                            ' Art 4 always uses the later slots with the negated quantity, e.g.
                            ' Menge 5 becomes (0, 0, -5, Lager).
                            iLfdNr = ProjektRegieGlobals.LagerBuchen(0, Regieauftrag.AuftragNr, kleinteilKPos.HKZ, kleinteilKPos.BestellNummer, Date.Now, IIf(Regieauftrag.RegieDaten.Kommission <> "", Regieauftrag.RegieDaten.Kommission, "keine"), 0, 0, -1 * Anz, kleinteilKPos.Lagernummer, Regieauftrag.ProjektRegieVorgaben.Artikel_LagerEigenenHändlerBuchen)
                        End If
                        ' A running number of 0 is not collected, and the variable is reset so a
                        ' later position cannot repeat it.
                        If Not iLfdNr = 0 Then
                            LfdNrCol.Add(iLfdNr)
                            iLfdNr = 0
                        End If
                    End If
                End If
            Next
        End If


        Return LfdNrCol


    End Function
End Class
