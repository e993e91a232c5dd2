' Shared helpers for the Regie order module: sales price checks and rounding, per-order document
' folders and copying between them, PDF printing through an external program, and text builders
' for order history. Most methods read through RegieAuftrag.SqlConnector and the shared
' VorgabenVerwalten.globalVorgaben object, so their results depend on current settings as well as
' on their arguments. On the price path, Regie_BruttoPreisCheck asks Get_ListeMulti_Vorgang for
' the order's multiplier, and VKPreiseRunden rounds a price using RundungsTabelle. The folder
' getters create their directory on every call, and the file-count and copy helpers rely on that.
' PdfDrucken picks the print route and, on the fallback route, runs AcrobatTaskKill, which runs
' AcrobatReaderCheck first.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Quatero.Basis
Imports Quatero.Basis.ProgLog
Imports Quatero.Dokumente.Daten
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein
Imports Microsoft.Win32

''' <summary>
''' Allgemeine Regiedaten Funktionen, um zirkuläre Verweise zu vermeiden
''' </summary>
Public Class AllgemeineFunktionen
#Region "RegiePreisCheck"
    ''' <summary>
    ''' Prüft den Verkaufspreis. Dabei wird sichergestellt, dass der Preis nicht unter dem Einkaufspreis liegt
    ''' </summary>
    ''' <param name="Ident">Wichtig ist nur, daß es sich um einen Artikelident handelt. Mehr braucht man auch nicht</param>
    ''' <param name="KopfNummer">Notwendig, wenn es mehr als ein Fahrzeug gibt in der Regie</param>
    ''' <param name="KZ">Auch Kennziffer genannt. Egal, hier wird gespeichert, um was es sich handelt.</param>
    ''' <param name="VKListe">Der Listenverkaufspreis</param>
    ''' <param name="Ek">Der Einkaufspreis</param>
    ''' <param name="PreisGruppe">Sofern die Adresse/Kunde damit arbeitet, kann hier die Preisgruppe übergeben werden. Sobald ein Eintrag in der Tabelle steht, kann ggf ein anderer Preis sein</param>
    Public Shared Function Regie_BruttoPreisCheck(ByVal Ident As Long, ByVal KopfNummer As String, ByVal KZ As Integer, ByVal VKListe As Double, ByVal Ek As Double, ByVal PreisGruppe As String) As Double
        ' tgwVerkaufsPreis is the working result. verkaufsPreisListe keeps the untouched list
        ' price, so the price-group rule at the end can fall back to it even after the
        ' purchase-price check has changed the result.
        Dim tgwVerkaufsPreis As Double
        Dim verkaufsPreisListe As Double

        verkaufsPreisListe = VKListe
        tgwVerkaufsPreis = VKListe

        Dim ZuschlagsMultiAuchListe As Boolean

        ' Per-article flag, with null read as False. It skips all checks only together with the
        ' global ZuschlagsMultiAuchFuerListe setting. If the flag is True but the setting is
        ' False, the multiplier logic below still runs.
        ZuschlagsMultiAuchListe = UtilBool.NZ(RegieAuftrag.SqlConnector.DLookUp("RegieZuschlagsMultiFest", "Artikel", "Nummer=" & Ident), False)


        If ZuschlagsMultiAuchListe And VorgabenVerwalten.globalVorgaben.ZuschlagsMultiAuchFuerListe = True Then
            Return tgwVerkaufsPreis
        End If


        Dim VKListeMulti As Double

        ' List price times the order's multiplier, cut to two decimals. Example: list 10.00 with
        ' multiplier 1.2 gives 12.00. Get_ListeMulti_Vorgang already falls back to the global
        ' default and then to 1 when the order has no value.
        VKListeMulti = UtilDouble.SetNachkomma(UtilDouble.NZ(VKListe) * UtilDouble.NZ(Get_ListeMulti_Vorgang(KopfNummer), 1), 2)

        ' Code 60 (shown as "LP" by KennzifferSetzen) skips the purchase-price check. The result
        ' then stays the list price unless the price-group rule below applies.
        Select Case UtilInt.NZ(KZ)
            Case 60
                'Zu Lohnsätzen prüfen wir nichts
            Case Else
                ' Example with Ek 11: 12.00 is above 11, so 12.00 is used. With multiplier 1.05
                ' the product is 10.50; the list price 10.00 is also not above 11, so the price is
                ' raised to 11. With a multiplier below 1, say list 11.50 times 0.9 giving 10.35,
                ' the list price 11.50 is still above 11 and is kept.
                If VKListeMulti > Ek Then
                    'Faktor anwenden lieber als VkLste, sonst ggf Rabatt entfernt
                    tgwVerkaufsPreis = VKListeMulti
                Else
                    'Faktor anwenden nicht, weil unter EK

                    If VKListe > Ek Then
                    Else
                        tgwVerkaufsPreis = Ek
                    End If

                End If
        End Select
        ' Price-group rule: the price goes back to the original list price when ArtikelPreise has
        ' a row for this article and group. This drops both the multiplier and the Ek floor.
        ' Quotes in the group name are doubled so the SQL literal stays intact.
        If UtilString.IsStringLeer(PreisGruppe) = False Then
            'Hier darf nicht Ident geprüft werden, sondern nur Preisgruppe
            If UtilInt.NumLeer(RegieAuftrag.SqlConnector.DLookUp("ArtikelIdent", "ArtikelPreise", "ArtikelIdent=" & Ident & " AND PreisGruppe='" & Replace(PreisGruppe, "'", "''") & "'")) = False Then
                tgwVerkaufsPreis = verkaufsPreisListe
            End If
        End If
        Return tgwVerkaufsPreis

    End Function
#End Region

#Region "Hilfsfunktionen für individuellen VK"
    ''' <summary>
    ''' Returns True when the warehouse-group VK factor setting is empty, or when the customer
    ''' identified by number and group has a VKKalkulationsFaktor. Returns False, after a message
    ''' naming the customer, when the setting is on and the factor is empty.
    ''' </summary>
    Public Shared Function IsWarenGruppenKalkulationVorhanden(ByVal AdrNummer As Integer, ByVal AdrGruppe As Byte) As Boolean

        ' This setting is read straight from the Vorgaben table, not from globalVorgaben, so it
        ' reflects the stored value at the time of the call.
        If UtilDouble.NumLeer(RegieAuftrag.SqlConnector.DLookUp("Wert", "Vorgaben", "FeldName='Artikel_VKFaktor_Warengruppen'")) Then
            'Kalkulation nicht eingeschaltet, also brauchen wir auch nichts zu prüfen
            Return True
        End If

        If UtilDouble.NumLeer(RegieAuftrag.SqlConnector.DLookUp("VKKalkulationsFaktor", "Adressen", "Nummer=" & AdrNummer & " AND Gruppe=" & AdrGruppe)) = True Then
            EvrovanMsgBox.Show("Für den Kunden: " & UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("Name1", "Adressen", "Nummer=" & AdrNummer & " AND Gruppe=" & AdrGruppe), "") & " wurde noch keine individuelle Kalkulation hinterlegt", EvrovanMsgBoxStyle.PictureExclamation)
            Return False
        End If
        Return True

    End Function

#End Region

#Region "Allgemein für Regie (noch wenig bis gar nicht verwendet)"
    ''' <summary>
    ''' Ermittelt anhand einer Vorgangsnummer die Ausstattungsnummer des Gegenstandes
    ''' </summary>
    ''' <param name="VorgangsNummer"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetAusstattungsNummerFromVorgang(ByVal VorgangsNummer As String) As Integer
        ' Returns 0 when no KleinteilKopf row has this number or the column is null.
        Return UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("AusstattungsNummer", "KleinteilKopf", "Nummer='" & Replace(VorgangsNummer, "'", "''") & "'"), 0)
    End Function
    ''' <summary>
    ''' Berechnet die Summen eines Vorgangs
    ''' </summary>
    ''' <param name="VorgangsNummer"></param>
    ''' <param name="KalkulationsArt">Wenn Nichts da steht, wird L geholt</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SummenEinesVorgangsBerechnen(ByVal VorgangsNummer As String, ByVal KalkulationsArt As String, ByVal Gesamt As Double, ByVal Lohn As Double, ByVal Material As Double, ByVal Zuschläge As Double, ByVal MaterialEin As Double, ByVal LohnEin As Double, ByVal DurchMatZuschlag As Double, ByVal DurchLohnZuschlag As Double, ByVal Deckungsbeitrag As Double, ByVal DeckungsbeitragStunde As Double) As Boolean
        ' Returns False at once for an empty order number. When KalkulationsArt is empty it is
        ' read from the order head, with "L" when that is null too. The result is True only when
        ' the stored procedure ran and its outputs were read.
        Dim ret As Boolean = False
        ' Any failure in the connection, the procedure call or reading the outputs jumps to
        ' Fehler, where the result stays False.
        On Error GoTo Fehler
        If UtilString.IsStringLeer(VorgangsNummer) = True Then Return ret
        If UtilString.IsStringLeer(KalkulationsArt) = True Then
            KalkulationsArt = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("KalkulationsArt", "KleinteilKopf", "Nummer='" & Replace(VorgangsNummer, "'", "''") & "'"), "L")
        End If
        Dim VK As Integer = 2
        ' "L" selects 2 and any other value selects 1. Example: "M" gives 1. The choice is passed
        ' to the procedure as @IN_VKwaehlen.
        If KalkulationsArt = "L" Then VK = 2 Else VK = 1

        Dim sql As New SqlClient.SqlCommand

        ' The procedure Regie_Rohertrag runs on the connection that SqlConnector.GetSqlCon hands
        ' out.
        sql.Connection = RegieAuftrag.SqlConnector.GetSqlCon()
        sql.CommandType = CommandType.StoredProcedure
        sql.CommandText = "Regie_Rohertrag"
        sql.Parameters.AddWithValue("@IN_KopfNummer", VorgangsNummer)
        sql.Parameters.AddWithValue("@IN_VKwaehlen", VK)
        ' Each output parameter is added first and then switched to Output by name, so the name
        ' strings in the two lines must match exactly.
        sql.Parameters.AddWithValue("@Out_Gesamt", SqlDbType.Float)
        sql.Parameters.Item("@Out_Gesamt").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Lohn_Verkauf", SqlDbType.Float)
        sql.Parameters.Item("@Out_Lohn_Verkauf").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Lohn_Einkauf", SqlDbType.Float)
        sql.Parameters.Item("@Out_Lohn_Einkauf").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Material_Verkauf", SqlDbType.Float)
        sql.Parameters.Item("@Out_Material_Verkauf").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Material_Einkauf", SqlDbType.Float)
        sql.Parameters.Item("@Out_Material_Einkauf").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Zuschlag_Verkauf", SqlDbType.Float)
        sql.Parameters.Item("@Out_Zuschlag_Verkauf").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Lohn_Zuschlag", SqlDbType.Float)
        sql.Parameters.Item("@Out_Lohn_Zuschlag").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Material_Zuschlag", SqlDbType.Float)
        sql.Parameters.Item("@Out_Material_Zuschlag").Direction = ParameterDirection.Output


        sql.Parameters.AddWithValue("@Out_Rohertrag", SqlDbType.Float)
        sql.Parameters.Item("@Out_Rohertrag").Direction = ParameterDirection.Output
        sql.Parameters.AddWithValue("@Out_Rohertrag_Stunde", SqlDbType.Float)
        sql.Parameters.Item("@Out_Rohertrag_Stunde").Direction = ParameterDirection.Output

        ' ret becomes True only after the procedure returned without error. A failure here jumps
        ' to Fehler with ret still False.
        sql.ExecuteNonQuery()
        ret = True
        ' Each output is read with NZ, so DBNull turns into 0 before it is assigned to the
        ' matching parameter.
        Gesamt = UtilDouble.NZ(sql.Parameters("@Out_Gesamt").Value, 0)

        Lohn = UtilDouble.NZ(sql.Parameters("@Out_Lohn_Verkauf").Value, 0)
        LohnEin = UtilDouble.NZ(sql.Parameters("@Out_Lohn_Einkauf").Value, 0)
        Material = UtilDouble.NZ(sql.Parameters("@Out_Material_Verkauf").Value, 0)
        MaterialEin = UtilDouble.NZ(sql.Parameters("@Out_Material_Einkauf").Value, 0)
        Zuschläge = UtilDouble.NZ(sql.Parameters("@Out_Zuschlag_Verkauf").Value, 0)


        DurchLohnZuschlag = UtilDouble.NZ(sql.Parameters("@Out_Lohn_Zuschlag").Value, 0)
        DurchMatZuschlag = UtilDouble.NZ(sql.Parameters("@Out_Material_Zuschlag").Value, 0)

        Deckungsbeitrag = UtilDouble.NZ(sql.Parameters("@Out_Rohertrag").Value, 0)

        DeckungsbeitragStunde = UtilDouble.NZ(sql.Parameters("@Out_Rohertrag_Stunde").Value, 0)

        Return ret
' Reached only through the error jump, because the success path returns just above.
Fehler:
        ret = False
        ' In a debug run (App.IsDebug) execution halts here so the error can be inspected.
        If App.IsDebug Then Stop
        ' Switches off the error handler before the False result is returned.
        On Error GoTo 0

        Return ret
    End Function
#End Region

#Region "Listen und Menüfunktionen"

    ''' <summary>
    ''' The order's multiplier comes from KleinteilKopf.ListeMulti. If it is empty, the global
    ''' MultiListeVorgabe is used; if that is also empty, 1 is used. Example: order null and global
    ''' 1.15 give 1.15; both empty give 1.
    ''' </summary>
    Public Shared Function Get_ListeMulti_Vorgang(ByVal KopfNummer As String) As Double
        Dim ret As Double = 0

        ret = UtilDouble.NZ(RegieAuftrag.SqlConnector.DLookUp("ListeMulti", "KleinteilKopf", "Nummer='" & Replace(KopfNummer, "'", "''") & "'"))
        If UtilDouble.NumLeer(ret) Then
            ret = UtilDouble.NZ(VorgabenVerwalten.globalVorgaben.MultiListeVorgabe)
            If UtilDouble.NumLeer(ret) Then ret = 1
        End If
        Return ret
    End Function

#End Region

#Region "Allgemeine Log"

    ''' <summary>
    ''' Writes to ProgLog under the Kleinteile module only while Regie_AusführlichesLog is set.
    ''' Otherwise the entry is dropped, whatever its Wichtigkeit. The default level is kritisch.
    ''' </summary>
    Public Shared Sub LogSchreiben(ByVal Eintrag As String, Optional ByVal Wichtigkeit As Quatero.Basis.ProgLog.Wichtigkeit = ProgLog.Wichtigkeit.kritisch)
        If VorgabenVerwalten.globalVorgaben.Regie_AusführlichesLog Then
            ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, Eintrag, Wichtigkeit)
        End If
    End Sub
#End Region

#Region "Drucken und Adobe"

    ''' <summary>
    ''' Runs AcrobatReaderCheck, which may offer an install, and then force-ends every acroRd32.exe
    ''' process through taskkill /F /IM. PdfDrucken calls this before handing the file to the shell
    ''' print verb.
    ''' </summary>
    Public Shared Sub AcrobatTaskKill()
        Try
            'Adobe checken

            AcrobatReaderCheck()

            Process.Start("Taskkill", "/F /IM acroRd32.exe")

        Catch ex As Exception
            ' Any exception, for example when taskkill cannot be started, is shown to the user in
            ' full.
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Takes the first subkey name under the Acrobat Reader key in HKLM as the version. It reads
    ''' the default value of that version's InstallPath subkey and appends AcroRd32.exe. If several
    ''' versions are registered, the first name the registry lists wins. A missing key leads to an
    ''' exception, which is caught and gives "".
    ''' </summary>
    Public Shared Function GetAdReader() As String
        Try
            Dim pluginKey As String = "SOFTWARE\Adobe\Acrobat Reader"
            Dim BaseKey As RegistryKey = Registry.LocalMachine.OpenSubKey(pluginKey, False)
            Dim versionKey As String = BaseKey.GetSubKeyNames()(0)
            Dim applicationKey As RegistryKey = Registry.LocalMachine.OpenSubKey(pluginKey & "\" & versionKey & "\InstallPath", False)
            Dim installPath As String = applicationKey.GetValue(Nothing).ToString
            Dim readerPfad As String = Path.Combine(installPath, "AcroRd32.exe")
            GetAdReader = readerPfad

        Catch
            GetAdReader = ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the default value of the registered print command for SumatraPDF.exe under HKLM. An
    ''' empty result means the key is missing or the read failed, and PdfDrucken then takes the
    ''' shell-print route.
    ''' </summary>
    Public Shared Function GetSumatraPrinter() As String

        ' Suchen der benötigten Registry-Einträge
        Try
            Dim pluginKey As String = "SOFTWARE\Classes\Applications\SumatraPDF.exe\Shell\Print\Command"
            Dim regKey As RegistryKey = Registry.LocalMachine.OpenSubKey(pluginKey, False)
            Dim rawDruckerDaten As String = UtilString.NZ(regKey.GetValue(Nothing).ToString)
            ' UtilString.CutBeforeChar with "-" and "l" shortens the command line. Removing the
            ' quotes afterwards leaves the text that PdfDruckSumatra uses as the file name to
            ' start.
            rawDruckerDaten = UtilString.CutBeforeChar(rawDruckerDaten, "-", "l")
            GetSumatraPrinter = rawDruckerDaten.Replace("""", "")
        Catch
            GetSumatraPrinter = ""
        End Try
    End Function


    ''' <summary>
    ''' Starts the program with -print-to-default and the PDF path in a hidden window and waits at
    ''' most 5000 ms. A print still running after that keeps going. Close and Dispose only release
    ''' the Process object; they do not end the external program.
    ''' </summary>
    Private Shared Sub PdfDruckSumatra(ByVal sumaPrint As String, ByVal PdfDatei As String)
        'Druck
        Dim akstart As New Process

        akstart.StartInfo.Arguments = " -print-to-default " & PdfDatei
        akstart.StartInfo.FileName = sumaPrint
        akstart.StartInfo.UseShellExecute = True
        akstart.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        akstart.Start()
        akstart.WaitForExit(5 * 1000)
        akstart.Close()
        akstart.Dispose()
    End Sub

    ''' <summary>
    ''' An empty path does nothing. When the print program is found, the file is printed once plus
    ''' KT_Warenkorb_AnzahlKopien_Druck extra times. Otherwise the file's registered print action is
    ''' used, after AcrobatTaskKill. Exceptions are shown only in a debug run.
    ''' </summary>
    Public Shared Sub PdfDrucken(ByVal PdfDatei As String)
        Try
            Dim sDruck As String

            If UtilString.IsStringLeer(PdfDatei) Then Exit Sub


            sDruck = GetSumatraPrinter()

            If UtilString.IsStringLeer(sDruck) = False Then

                PdfDruckSumatra(sDruck, PdfDatei)

                ' Extra copies on top of the first print. Example: a setting of 2 gives three
                ' print runs; 0 or null gives one.
                If UtilInt.NZ(VorgabenVerwalten.globalVorgaben.KT_Warenkorb_AnzahlKopien_Druck, 0) > 0 Then

                    Dim AnzKopien As Integer = UtilInt.NZ(VorgabenVerwalten.globalVorgaben.KT_Warenkorb_AnzahlKopien_Druck, 0)

                    For i As Integer = 1 To AnzKopien
                        PdfDruckSumatra(sDruck, PdfDatei)
                    Next
                End If

            Else
                'Adobe checken

                AcrobatTaskKill()

                'Druck
                Dim akstart As New Process

                ' FileName is the document itself and Verb is "print", so Windows starts the print
                ' action registered for that file type rather than an explicit program.
                akstart.StartInfo.FileName = PdfDatei
                akstart.StartInfo.Verb = "print"
                akstart.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                akstart.Start()
                akstart.WaitForExit(5 * 1000)
                akstart.Close()
                akstart.Dispose()


            End If


        Catch ex As Exception
            If App.IsDebug Then MsgBox(ex.ToString)
        End Try
    End Sub
    Public Shared Sub AcrobatReaderCheck()
        ' Acts only when received ABAs are printed (EmpfangenenABADrucken) or ABAs are printed
        ' with invoices (ABABeiRgAuchDrucken). It returns to the caller in every case, so
        ' AcrobatTaskKill and the printing continue whatever the user answers.
        If VorgabenVerwalten.globalVorgaben.EmpfangenenABADrucken = True Or VorgabenVerwalten.globalVorgaben.ABABeiRgAuchDrucken = True Then
            If AcrobatReaderVorhanden() = False Then
                Dim result As EvrovanMsgBoxResult

                result = EvrovanMsgBox.Show("Adobe Reader wurde nicht gefunden. Möchten Sie diesen jetzt installieren", EvrovanMsgBoxStyle.ButtonYesNo, "installieren", "ohne Ausdruck weiter", "AcrobateReader", "Install", "Kein Adobe Reader gefunden")
                ' Only a zero result skips the download page. Any other answer opens it in the
                ' default browser.
                If result <> 0 Then
                    Process.Start("http://get.adobe.com/de/reader/")
                Else
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tests for a registered CLSID key under HKCR. A missing key makes OpenSubKey return Nothing,
    ''' the ValueCount access throws, and the result is False. A key with no values also gives
    ''' False.
    ''' </summary>
    Public Shared Function AcrobatReaderVorhanden() As Boolean
        Try
            Dim bundleId As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\{CA8A9780-280D-11CF-A24D-444553540000}")

            Return Not UtilInt.NumLeer(bundleId.ValueCount)
        Catch e As Exception
            'Nicht gefunden ?
            Return False
        End Try

    End Function

#End Region

#Region "Zeitgruppen"
    ''' <summary>
    ''' Returns the Beschreibung of the first KT_ABA_ZEITRAUM row whose Von–Bis window contains the
    ''' time of day of Zeit. Only the time of day is compared, the dates are ignored, and both ends
    ''' count. Example: Von 08:00, Bis 12:00 matches 12:00 on any date. With no match the result is
    ''' "", and errors show a message and return "".
    ''' </summary>
    Public Shared Function GetZeitgruppenBezeichnung(ByVal Zeit As DateTime) As String
        Try
            Dim ret As String = ""
            Dim dt As DataTable
            dt = RegieAuftrag.SqlConnector.GetData("SELECT Von,Bis,Beschreibung FROM KT_ABA_ZEITRAUM")
            Dim VonZeit As DateTime
            Dim BisZeit As DateTime
            ' The query has no ORDER BY, so with overlapping windows the first row the database
            ' returns wins. A row whose Von is later than its Bis can never match.
            For Each dr As DataRow In dt.Rows
                VonZeit = UtilDate.NZ(dr.Item("Von"))
                BisZeit = UtilDate.NZ(dr.Item("Bis"))
                If (VonZeit.TimeOfDay <= Zeit.TimeOfDay) AndAlso (BisZeit.TimeOfDay >= Zeit.TimeOfDay) Then
                    ret = UtilString.NZ(dr.Item("Beschreibung"))
                    Exit For
                End If
            Next

            Return ret
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function
#End Region

#Region "Programmpfade und Namen"
    ''' <summary>
    ''' Gibt die ProgID holen, die zum Starten der Module benötigt wird.
    ''' Wird bei Regie und Telefonie angewendet
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetProgId() As String
        ' A new Globals instance is created on each call to read ProgID. An empty value triggers a
        ' message but is still returned, so callers must handle "".
        Dim GlobMain As New Globals
        Dim sRet As String = GlobMain.ProgID
        If UtilString.IsStringLeer(sRet) Then
            MsgBox("ProgID ist leer")
        End If
        Return sRet
    End Function


#End Region

#Region "EvrovanMobilPostausgang"

    Public Shared Function GetPostausgangVerzeichnis() As String
        ' DatenPfad is joined directly with the subpath, with no separator added. CreateDirectory
        ' also creates any missing parent folders.
        Dim dir As String = App.ProgPfad.DatenPfad & "SYKAMOBIL\Postausgang\"
        If My.Computer.FileSystem.DirectoryExists(dir) = False Then
            My.Computer.FileSystem.CreateDirectory(dir)
        End If
        Return dir
    End Function
#End Region

#Region "ABA Übertragungsverzeichnis"

    ''' <summary>
    ''' Selects which configured base path GetÜbertragungsVerzeichnis uses: 1 for the client-side
    ''' path setting, 2 for the server-side one.
    ''' </summary>
    Public Enum VerzeichnisSicht
        VomClient = 1
        VomServer = 2
    End Enum
    ''' <summary>
    ''' Holt das Verzeichnis, egal von welcher Seite geholt. Auf Server prüfen
    ''' , Verzeichnis anlegen und prüfen, auf Client nur anlegen und prüfen.
    ''' </summary>
    ''' <param name="Art"></param>
    ''' <returns></returns>
    Public Shared Function GetÜbertragungsVerzeichnis(ByVal Art As VerzeichnisSicht) As String
        ' The result is the base path plus "EvrovanMobil\". Example: "D:\Daten" gives
        ' "D:\Daten\EvrovanMobil\", and "D:\Daten\" gives the same because the backslash is added
        ' only when missing. Other enum values show a message and return "". On an exception,
        ' whatever path was built so far is returned.
        Dim dir As String = ""
        Dim backSlash As String = ""

        Try
            If Art = VerzeichnisSicht.VomClient Then

                If UtilString.IsStringLeer(VorgabenVerwalten.globalVorgaben.Web_ABA_PfadClientServer) Then
                    ' An empty setting is replaced by DatenPfad and written back into
                    ' globalVorgaben, so later calls in the session see that value instead of an
                    ' empty one.
                    VorgabenVerwalten.globalVorgaben.Web_ABA_PfadClientServer = App.ProgPfad.DatenPfad
                End If

                If UtilString.Right(VorgabenVerwalten.globalVorgaben.Web_ABA_PfadClientServer, 1) <> "\" Then
                    backSlash = "\"
                End If

                dir = VorgabenVerwalten.globalVorgaben.Web_ABA_PfadClientServer & backSlash & "EvrovanMobil\"

            ElseIf Art = VerzeichnisSicht.VomServer Then

                If UtilString.IsStringLeer(VorgabenVerwalten.globalVorgaben.Web_ABA_PfadServer) Then
                    VorgabenVerwalten.globalVorgaben.Web_ABA_PfadServer = App.ProgPfad.DatenPfad
                End If


                If UtilString.Right(VorgabenVerwalten.globalVorgaben.Web_ABA_PfadServer, 1) <> "\" Then
                    backSlash = "\"
                End If

                dir = VorgabenVerwalten.globalVorgaben.Web_ABA_PfadServer & backSlash & "EvrovanMobil\"
            Else
                MsgBox("Nicht unterstützt")
                Return ""
            End If


            ' Only the client view is checked for existence. The server path is returned as built,
            ' whether or not it exists.
            If Art = VerzeichnisSicht.VomClient Then
                If Not System.IO.Directory.Exists(dir) Then
                    Dim msgbresult As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Das Verzeichnis:" & dir & " konnte nicht gefunden werden.", EvrovanMsgBoxStyle.ButtonYesNo, "Verzeichnis anlegen", "nicht anlegen", "Verzeichnis nicht da")
                    ' The folder is created only on Yes. On No the path is still returned and may
                    ' not exist.
                    If msgbresult = EvrovanMsgBoxResult.EvrovanYes Then My.Computer.FileSystem.CreateDirectory(dir)
                End If
            End If
            Return dir
        Catch e As Exception
            MsgBox(e.ToString)
            Return UtilString.NZ(dir)
        End Try

    End Function

    ''' <summary>
    ''' Counts only files directly in the folder, not in subfolders. A missing folder makes
    ''' FileSystem.GetFiles throw DirectoryNotFoundException to the caller.
    ''' </summary>
    Public Shared Function GetAnzDateienImVerzeichnis(ByVal Verzeichnis As String) As Integer
        Return UtilInt.NZ(FileIO.FileSystem.GetFiles(Verzeichnis).Count, 0)
    End Function


    Public Shared Function GetAnzDateienImSendeVerzeichnis(ByVal Vorgang As String) As Integer
        ' The send and receive getters create their folder first, so a new order gives 0 here
        ' instead of an exception.
        Return UtilInt.NZ(FileIO.FileSystem.GetFiles(GetDocSendeVerzeichnis(Vorgang)).Count, 0)
    End Function

    Public Shared Function GetAnzDateienImEmpfangsVerzeichnis(ByVal Vorgang As String) As Integer
        Return UtilInt.NZ(FileIO.FileSystem.GetFiles(GetDocEmpfangsVerzeichnis(Vorgang)).Count, 0)
    End Function


#End Region

#Region "Dokumente"
    ''' <summary>
    ''' Copies every file in the order's document folder into the order's send folder, replacing
    ''' files of the same name. It returns True both on success and after showing an exception
    ''' message.
    ''' </summary>
    Public Shared Function DokumenteInAuftragKopieren(ByVal VorgangsNummer As String) As Boolean
        Try
            Dim localDokumentenVerzeichnis As String
            'Alle Dateien kopieren in das Sendeverzeichnis

            Dim docVerarbeiten As New Verarbeitung
            ' Verarbeitung needs Programmteil and RegieNr set before GetPathFromProgteil can
            ' resolve the folder for this order.
            docVerarbeiten.Programmteil = Quatero.Dokumente.Daten.Sätze.Dokumente.Programmteile.prgRegien
            docVerarbeiten.RegieNr = VorgangsNummer


            localDokumentenVerzeichnis = docVerarbeiten.GetPathFromProgteil("", False)

            If UtilString.IsStringLeer(localDokumentenVerzeichnis) = False Then
                If FileIO.FileSystem.DirectoryExists(localDokumentenVerzeichnis) = False Then
                    FileIO.FileSystem.CreateDirectory(localDokumentenVerzeichnis)
                End If
            End If
            ' An empty path reaches this line unchanged, and DirectoryInfo with "" throws; the
            ' Catch below handles it.
            Dim di As New IO.DirectoryInfo(localDokumentenVerzeichnis)

            Dim aryFiLe As IO.FileInfo() = di.GetFiles("*.*")
            If aryFiLe.Count > 0 Then
                If FileIO.FileSystem.DirectoryExists(GetDocSendeVerzeichnis(VorgangsNummer)) = False Then
                    FileIO.FileSystem.CreateDirectory(GetDocSendeVerzeichnis(VorgangsNummer))
                End If
            End If


            For Each fi In aryFiLe
                'Umkopieren der Dokumente auf Lokale Sende-Verzeichnis

                If FileIO.FileSystem.FileExists(fi.FullName) Then
                    ' An existing file of the same name in the send folder is deleted first, so
                    ' the copy that follows replaces the older version.
                    If FileIO.FileSystem.FileExists(UtilString.BackslashAnhängen(GetDocSendeVerzeichnis(VorgangsNummer)) & fi.Name) Then
                        FileIO.FileSystem.DeleteFile(UtilString.BackslashAnhängen(GetDocSendeVerzeichnis(VorgangsNummer)) & fi.Name)
                    End If
                    FileCopy(fi.FullName, UtilString.BackslashAnhängen(GetDocSendeVerzeichnis(VorgangsNummer)) & fi.Name)
                End If

            Next


            Return True
        Catch ex As Exception
            MsgBox("DokumenteInAuftragKopieren:" & ex.ToString)
            Return True
        End Try
    End Function
    Public Shared Function GetDocSendeVerzeichnis(ByVal Vorgang As String) As String

        ' Example: DatenPfad "D:\Daten\" and order "R100" give
        ' "D:\Daten\Regieauftrag\R100\FILES\Senden\". The folder is created if missing, so callers
        ' can write to it directly.
        Dim dir As String = App.ProgPfad.DatenPfad & "Regieauftrag\" & Vorgang & "\" & "FILES\Senden\"
        If My.Computer.FileSystem.DirectoryExists(dir) = False Then
            My.Computer.FileSystem.CreateDirectory(dir)
        End If

        Return dir
    End Function

    Public Shared Function GetDocEmpfangsDateiNameMitVerzeichnis(ByVal Vorgang As String, ByVal DateiName As String) As String
        Dim dir As String = GetDocEmpfangsVerzeichnis(Vorgang)
        ' The file name is prefixed with the order's LfdNr_Termin, or "01" when that is null.
        ' Example: order "R100", Lfd "03", "bild.jpg" gives
        ' "...\Regieauftrag\R100\FILES\Empfangen\03_bild.jpg".
        Dim Lfd As String = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("LfdNr_Termin", "KleinteilKopf", "Nummer='" & Replace(Vorgang, "'", "''") & "'"), "01")

        Return dir & Lfd & "_" & DateiName
    End Function

    Public Shared Function GetDocEmpfangsVerzeichnis(ByVal Vorgang As String) As String
        ' Same pattern as the send folder, but ending in "FILES\Empfangen\". It is created on
        ' demand, which the copy and count helpers rely on.
        Dim dir As String = App.ProgPfad.DatenPfad & "Regieauftrag\" & Vorgang & "\" & "FILES\Empfangen\"
        If My.Computer.FileSystem.DirectoryExists(dir) = False Then
            My.Computer.FileSystem.CreateDirectory(dir)
        End If

        Return dir

    End Function

    Public Shared Function GetFilesVerzeichnis(ByVal Vorgang As String) As String
        ' The FILES folder is the parent of Senden and Empfangen. GetDocVerzeichnis builds the
        ' identical path.
        Dim dir As String = App.ProgPfad.DatenPfad & "Regieauftrag\" & Vorgang & "\" & "FILES\"
        If My.Computer.FileSystem.DirectoryExists(dir) = False Then
            My.Computer.FileSystem.CreateDirectory(dir)
        End If

        Return dir

    End Function


    ''' <summary>
    ''' Makes two passes. First, the source order's received files go into the target's received
    ''' folder. Second, the files directly in the source FILES folder go into the target FILES
    ''' folder, skipping any name already in the target's received folder. It returns False after a
    ''' message on any exception, and files copied before the error stay in place.
    ''' </summary>
    Public Shared Function KopierVerzeichnis(ByVal VonVorgang As String, ByVal InVorgang As String) As Boolean
        Try
            Dim dirVon As String = ""
            Dim dirNach As String = ""
            dirVon = GetDocEmpfangsVerzeichnis(VonVorgang)
            dirNach = GetDocEmpfangsVerzeichnis(InVorgang)


            If FileIO.FileSystem.DirectoryExists(dirNach) = False Then
                FileIO.FileSystem.CreateDirectory(dirNach)

            End If
            'Einzelne Datei umkopieren
            Dim sNewfile As String = ""
            Dim di As New IO.DirectoryInfo(dirVon)
            Dim aryFiLe As IO.FileInfo() = di.GetFiles("*.*")
            For Each fi In aryFiLe
                If UtilString.IsStringLeer(UtilString.Left(fi.FullName, 255)) = False Then
                    sNewfile = dirNach & fi.Name
                    If FileIO.FileSystem.FileExists(sNewfile) Then
                        ' On a name clash the current short date is inserted before the extension,
                        ' so "foto.jpg" becomes "foto_<date>.jpg". The date text follows the
                        ' current culture's format.
                        sNewfile = dirNach & IO.Path.GetFileNameWithoutExtension(fi.Name) & "_" & DateAndTime.Now.ToShortDateString & IO.Path.GetExtension(fi.Name)
                    End If
                End If

                FileCopy(UtilString.NZ(UtilString.Left(fi.FullName, 255)), sNewfile)
            Next


            ' The target's received folder now includes the files just copied in the first pass,
            ' so those names are skipped below.
            Dim Dokverzeichnis As String = GetDocEmpfangsVerzeichnis(InVorgang)
            Dim sOld As String = ""

            'Datei in Files kopieren, falls noch nicht da
            dirNach = GetFilesVerzeichnis(InVorgang)
            dirVon = GetFilesVerzeichnis(VonVorgang)
            di = New IO.DirectoryInfo(dirVon)
            aryFiLe = di.GetFiles("*.*")
            For Each fi In aryFiLe
                If UtilString.IsStringLeer(UtilString.Left(fi.FullName, 255)) = False Then
                    sNewfile = dirNach & fi.Name
                    sOld = Dokverzeichnis & fi.Name

                    ' The document already sits in the received folder, so copying it into FILES
                    ' as well is skipped.
                    If FileIO.FileSystem.FileExists(sOld) = True Then
                        'Kein Kopieren, da Dokument im Downloadverzeichnis liegt
                    Else
                        If FileIO.FileSystem.FileExists(sNewfile) Then
                            sNewfile = dirNach & IO.Path.GetFileNameWithoutExtension(fi.Name) & "_" & DateAndTime.Now.ToShortDateString & IO.Path.GetExtension(fi.Name)
                        End If
                        FileCopy(UtilString.NZ(UtilString.Left(fi.FullName, 255)), sNewfile)
                    End If

                End If
            Next

            Return True
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try

    End Function

    Public Shared Function GetDocVerzeichnis(ByVal Vorgang As String) As String
        Dim dir As String = App.ProgPfad.DatenPfad & "Regieauftrag\" & Vorgang & "\" & "FILES\"
        If My.Computer.FileSystem.DirectoryExists(dir) = False Then
            My.Computer.FileSystem.CreateDirectory(dir)
        End If

        Return dir

    End Function

#End Region

#Region "Preisberechnung"

    ''' <summary>
    ''' Rounds a sales price by the step found in RundungsTabelle. A zero price is returned at once.
    ''' RundenGeprüft "Nein" (the default) rounds only when Vorgaben.PreiseRunden is set, and
    ''' "Ja_NichtRunden" never rounds. Any other string, such as "Ja", rounds without checking the
    ''' setting. A new Vorgaben instance is read on each call, not globalVorgaben.
    ''' </summary>
    Public Shared Function VKPreiseRunden(ByVal Preis As Double, Optional ByVal RundenGeprüft As String = "Nein") As Double
        Dim ret As Double


        Dim myVorgabe As New Vorgaben
        Dim preisMinus As Boolean
        ret = UtilDouble.NZ(Preis, 0)

        If UtilDouble.NZ(Preis) = 0 Then
            Return ret
        End If


        If RundenGeprüft = "Nein" Then
            If Not CBool(myVorgabe.PreiseRunden) Then
                Return ret
            End If
        ElseIf RundenGeprüft = "Ja_NichtRunden" Then
            Return ret
        End If


        ' The lookup and rounding use the absolute value. The preisMinus flag puts the sign back
        ' on the result at the end.
        If Preis < 0 Then
            Preis = Preis * -1
            preisMinus = True
        End If

        ' Finds the row whose VonWert–AufWert range contains the price, both ends included. CStr
        ' follows the current culture, so the number text goes through ReplaceKomma before it
        ' enters the SQL. No row or a null value gives 0, which means no rounding.
        Dim runde As Integer = UtilInt.NZ(RegieAuftrag.SqlConnector.DLookUp("RundungAuf", "RundungsTabelle", "VonWert <= " & UtilString.ReplaceKomma(CStr(Preis)) & " AND AufWert >= " & UtilString.ReplaceKomma(CStr(Preis))), 0)
        If runde = 0 Then
            'Nicht runden
        Else
            ' Math.Round uses banker's rounding (MidpointRounding.ToEven) by default, which
            ' matters only for exact midpoints.
            Select Case runde
                Case 1
                    'Hier auf 2 Nachkommastellen runden, wer selber will, kein Pflicht
                    ret = Math.Round(Preis, 2)
                ' Case 2 example: 3.47 becomes 3.50. Prices of 0.05 or less become 0.10, so a
                ' small positive price never rounds down to zero.
                Case 2
                    'Auf 0,10 runden
                    If Preis > 0.05 Then
                        ret = UtilDouble.SetNachkomma(Math.Round(Preis, 1), 2)
                    Else
                        ret = 0.1
                    End If
                ' Case 3 example: 12.49 becomes 12.00. Prices of 0.50 or less become 1.
                Case 3
                    'Auf 1,00 runden
                    If Preis > 0.5 Then
                        ret = UtilDouble.SetNachkomma(Math.Round(Preis, 0), 2)
                    Else
                        ret = 1
                    End If
                ' Dividing by 100, rounding to one decimal and multiplying back rounds to the
                ' nearest 10. Example: 47 becomes 0.47, then 0.5, then 50. Prices of 5 or less
                ' become 10.
                Case 4
                    'Auf 10 runden
                    If Preis > 5 Then
                        ret = Math.Round(Preis / 100, 1) * 100
                    Else
                        ret = 10
                    End If
                ' The same trick rounds to the nearest 100. Example: 1234 becomes 1.234, then 1.2,
                ' then 1200. Prices of 50 or less become 100.
                Case 5
                    'Auf 100 runden
                    If Preis > 50 Then
                        ret = Math.Round(Preis / 1000, 1) * 1000
                    Else
                        ret = 100
                    End If
                ' Rounds to the nearest 1000. Example: 12345 becomes 1.2345, then 1.2, then 12000.
                ' Prices of 500 or less become 1000.
                Case 6
                    'Auf 1000 runden
                    If Preis > 500 Then
                        ret = Math.Round(Preis / 10000, 1) * 10000
                    Else
                        ret = 1000
                    End If

            End Select
        End If

        If preisMinus Then ret = ret * -1
        Return ret

    End Function
#End Region

#Region "Hilfsfunktionen Beschreibungen und Texte"
    ''' <summary>
    ''' Builds the default description for a customer. The AdressenUserDef rows feed a Platzhalter
    ''' that fills the Regie_VorgabeBeschreibung template; with no row the text starts empty. When
    ''' Regie_BeschreibungMitKontakt is set, up to ten Telefon entries sorted by Bezeichnung are
    ''' appended, each on its own line as "Bezeichnung: Telefon".
    ''' </summary>
    Public Overloads Shared Function GetRegieBeschreibungFromPlatzHalter(ByVal B_Gruppe As Integer, ByVal B_KundenNummer As Long) As String
        Dim ret As String = ""
        Dim bemerkungstext As String
        bemerkungstext = ""
        Dim dt As DataTable
        dt = RegieAuftrag.SqlConnector.GetData("SELECT * FROM AdressenUserDef WHERE ADRGruppe=" & B_Gruppe & " AND ADRNummer=" & B_KundenNummer)
        Dim myPlatzhalter As Platzhalter
        If dt.Rows.Count > 0 Then
            myPlatzhalter = New Quatero.Basis.Datentypen.Platzhalter(dt)
            Dim vorlage As String = VorgabenVerwalten.globalVorgaben.Regie_VorgabeBeschreibung
            bemerkungstext = UtilString.NZ(myPlatzhalter.PlatzhalterErsetzen(vorlage))
        End If

        If VorgabenVerwalten.globalVorgaben.Regie_BeschreibungMitKontakt Then
            dt = RegieAuftrag.SqlConnector.GetData("SELECT top 10 * FROM Telefon WHERE ADRGruppe=" & B_Gruppe & " AND ADRNummer=" & B_KundenNummer & " Order By Bezeichnung")
            If dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    bemerkungstext &= vbCrLf & UtilString.NZ(dr.Item("Bezeichnung"), "") & ": " & UtilString.NZ(dr.Item("Telefon"), "")
                Next
            End If
        End If

        ret = bemerkungstext
        Return ret
    End Function
#End Region

#Region "Texte zur Kopfdaten der AB und AN"

    Public Shared Sub MakeABAAusstattungUndMesswerteText(ByVal KopfNummer As String, ByVal AusstattungsNummer As Integer, ByRef AusstattungText As String, ByRef MesswerteText As String)
        ' Both ByRef texts come from a KDTextDatenGenerator built for the equipment number. NZ
        ' turns a null result into an empty string.
        Dim KD As New KDTextDatenGenerator(UtilInt.NZ(AusstattungsNummer))
        AusstattungText = UtilString.NZ(KD.GetAusstattungsText)
        MesswerteText = UtilString.NZ(KD.GetMesswerteText)
    End Sub

#Region "Historien"

    ''' <summary>
    ''' Lists every appointment of one order from KT_ABA_Termin under a fixed header, with the
    ''' highest LfdNr first. Each block shows the number and the date and time, using "nicht
    ''' angegeben" as the fallback. The fitter, planned-work and done-work lines appear only when
    ''' filled, and a blank line separates the blocks. An empty order number shows a message and
    ''' returns "".
    ''' </summary>
    Public Shared Function MakeABAHistorieText_Termine(ByVal VorgangsNummer As String) As String
        'hier kommt die Abfragle, normaler Sqlconnect
        Dim sRet As String
        Dim sSql As String
        Dim sWhere As String
        Dim dt As DataTable

        If UtilString.IsStringLeer(VorgangsNummer) = False Then
            sWhere = " Nummer ='" & Replace(VorgangsNummer, "'", "''") & "'"
            sSql = "SELECT  Nummer,LfdNr, Termin, Zeit, Monteur, ArbeitsauftragBemerkung,DurchgeführteArbeiten FROM KT_ABA_Termin WHERE " & sWhere & " Order by Lfdnr DESC"
            dt = RegieAuftrag.SqlConnector.GetData(sSql)
            If dt IsNot Nothing Then
                sRet = "Informationen zum aktuelle Auftrag " & vbNewLine & vbNewLine
                For Each dr As DataRow In dt.Rows
                    sRet &= "Nummer: " & UtilString.NZ(dr.Item("LfdNr"), 0) & vbNewLine
                    sRet &= "Termin: " & UtilString.NZ(dr.Item("Termin"), "nicht angegeben") & " um " & UtilString.NZ(dr.Item("Zeit"), "nicht angegeben") & " Uhr" & vbNewLine
                    If UtilString.IsStringLeer(dr.Item("Monteur")) = False Then sRet &= "Monteur: " & UtilString.NZ(dr.Item("Monteur"), "nicht angegeben") & vbNewLine
                    If UtilString.IsStringLeer(dr.Item("ArbeitsauftragBemerkung")) = False Then sRet &= "Durchzuführende Arbeiten: " & UtilString.NZ(dr.Item("ArbeitsauftragBemerkung"), "nicht angegeben") & vbNewLine
                    If UtilString.IsStringLeer(dr.Item("DurchgeführteArbeiten")) = False Then sRet &= "Durchgeführte Arbeiten: " & UtilString.NZ(dr.Item("DurchgeführteArbeiten"), "nicht angegeben") & vbNewLine
                    sRet &= vbNewLine

                Next

                Return sRet
            Else
                Return ""
            End If
        Else
            EvrovanMsgBox.Show("Es wurde keine Vorgangsnummer angegeben - Historie kann nicht erzeugt werden")
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Lists other orders as history, at most 20, newest ErfassungsDatum first, with no header. The
    ''' filter is the equipment number when it is set and RegieHistorieNachKunde is off. Otherwise
    ''' it is customer group and number when both are non-zero; if neither applies, "" is returned.
    ''' Example: equipment 0, customer 4711, group 1 gives "Gruppe=1 AND KundenNummer=4711 AND
    ''' Nummer &lt;&gt; '&lt;current&gt;'".
    ''' </summary>
    Public Shared Function MakeABAHistorieText(ByVal VorgangsNummer As String, ByVal AusstattungsNummer As Integer, Optional KundenNummer As Integer = 0, Optional KundenGruppe As Integer = 1) As String
        'hier kommt die Abfragle, normaler Sqlconnect
        Dim sRet As String
        Dim sSql As String
        Dim sWhere As String
        Dim dt As DataTable

        If UtilString.IsStringLeer(VorgangsNummer) = False Then
            sRet = ""
            If UtilInt.NumLeer(AusstattungsNummer) = False AndAlso Not VorgabenVerwalten.globalVorgaben.RegieHistorieNachKunde Then
                sWhere = "AusstattungsNummer=" & AusstattungsNummer

            ElseIf UtilInt.NumLeer(KundenNummer) = False And UtilInt.NumLeer(KundenGruppe) = False Then
                sWhere = "Gruppe=" & KundenGruppe & " AND KundenNummer=" & KundenNummer
            Else
                Return ""
            End If
            ' The current order is always excluded, so the history shows only other orders.
            sWhere &= " AND Nummer <> '" & Replace(VorgangsNummer, "'", "''") & "'"

            sSql = "SELECT TOP 20 Nummer, Termin, Monteur, ArbeitsauftragBemerkung,Beschreibung, DurchgeführteArbeiten FROM KleinteilKopf WHERE " & sWhere & " Order by ErfassungsDatum DESC"


            dt = RegieAuftrag.SqlConnector.GetData(sSql)


            If dt IsNot Nothing Then

                For Each dr As DataRow In dt.Rows
                    sRet &= "Vorgang: " & UtilString.NZ(dr.Item("Nummer"), "nicht angegeben") & vbNewLine
                    sRet &= "Termin: " & UtilString.NZ(dr.Item("Termin"), "nicht angegeben") & vbNewLine
                    If UtilString.IsStringLeer(dr.Item("Monteur")) = False Then sRet &= "Monteur: " & UtilString.NZ(dr.Item("Monteur"), "nicht angegeben") & vbNewLine
                    If UtilString.IsStringLeer(dr.Item("ArbeitsauftragBemerkung")) = False Then sRet &= "Durchzuführende Arbeiten: " & UtilString.NZ(dr.Item("ArbeitsauftragBemerkung"), "nicht angegeben") & vbNewLine
                    ' Done work falls back to Beschreibung when DurchgeführteArbeiten is empty. If
                    ' both are empty, no work line is written.
                    If UtilString.IsStringLeer(dr.Item("DurchgeführteArbeiten")) = False Then
                        sRet &= "Durchgeführte Arbeiten: " & UtilString.NZ(dr.Item("DurchgeführteArbeiten"), "nicht angegeben") & vbNewLine
                    ElseIf UtilString.IsStringLeer(dr.Item("Beschreibung")) = False Then
                        sRet &= "Durchgeführte Arbeiten: " & UtilString.NZ(dr.Item("Beschreibung"), "nicht angegeben") & vbNewLine
                    Else
                    End If

                    sRet &= vbNewLine
                Next

                Return sRet
            Else
                Return ""
            End If
        Else
            EvrovanMsgBox.Show("Es wurde keine Vorgangsnummer angegeben - Historie kann nicht erzeugt werden")
            Return ""
        End If

    End Function

#End Region

#Region "Kennziffer Aushilfe"

    ''' <summary>
    ''' Es wird nur die Ziffer zurückgegeben. Wir wollen aber TR, AP ....
    ''' Gilt auch für KundendienstModul und anderen
    ''' </summary>
    ''' <param name="Kennziffer"></param>
    ''' <returns></returns>
    Public Shared Function KennzifferSetzen(ByVal Kennziffer As Object) As String
        ' Maps numeric codes to two-letter abbreviations. Example: 60 gives "LP", the code
        ' Regie_BruttoPreisCheck exempts from the purchase-price check. Any code not listed,
        ' including null, gives "AP", the same as 50.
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
            Case Else
                Return "AP"

        End Select

    End Function
#End Region

#End Region

#Region "Klassen"
    ''' <summary>
    ''' Data sources for the Warenkorb forms. Each reads KT_ABA_Kopf_TEMP with the caller's WHERE
    ''' text inserted as written; the default "1=1" selects all rows.
    ''' </summary>
    Public Class FormularFunktionen
        ''' <summary>
        ''' Reads the temp table as it stands, without calling ABA_Kopf_Temp_Erzeugen first, and
        ''' returns a plain DataTable.
        ''' </summary>
        Public Shared Function GetRegieWarenkorbLokalErhaltenDT(Optional ByVal WhereFürTabelle As String = "1=1") As DataTable

            Dim sql As String = "SELECT * from dbo.KT_ABA_Kopf_TEMP "
            sql &= " WHERE " & WhereFürTabelle

            Return RegieAuftrag.SqlConnector.GetData(sql)
        End Function
        Public Shared Function GetRegieWarenkorbLokalSqlResult(Optional ByVal WhereFürTabelle As String = "1=1", Optional ByVal AllesMarkieren As Boolean = False, Optional ByVal EvrovanCloud As Boolean = False) As SqlConnectResult
            Dim sql As String
            Dim myRegie As New RegieAuftrag
            ' ABA_Kopf_Temp_Erzeugen runs before the SELECT, so the editable result sees whatever
            ' that call wrote into KT_ABA_Kopf_TEMP. It passes the mark-all flag, the day count
            ' from Warenkorb_AnzahlTageInTabelle, False for the tool flag and the caller's cloud
            ' flag.
            myRegie.ABA_Kopf_Temp_Erzeugen(AllesMarkieren, VorgabenVerwalten.globalVorgaben.Warenkorb_AnzahlTageInTabelle, False, EvrovanCloud)

            sql = "SELECT * from dbo.KT_ABA_Kopf_TEMP "
            sql &= " WHERE " & WhereFürTabelle

            Return RegieAuftrag.SqlConnector.GetDataEdit(sql)
        End Function

        Public Shared Function GetLokalSqlResult(ByVal Art As RegieAuftrag.LeseArt, Optional ByVal WhereFürTabelle As String = "1=1", Optional ByVal AllesMarkieren As Boolean = False, Optional ByVal FuerAuftragsTool As Boolean = False) As SqlConnectResult
            Dim sql As String
            Dim myRegie As New RegieAuftrag
            ' Same order as above, but FuerAuftragsTool is passed through and the cloud flag is
            ' fixed to False.
            myRegie.ABA_Kopf_Temp_Erzeugen(AllesMarkieren, VorgabenVerwalten.globalVorgaben.Warenkorb_AnzahlTageInTabelle, FuerAuftragsTool, False)

            sql = "SELECT * from dbo.KT_ABA_Kopf_TEMP "
            sql &= " WHERE " & WhereFürTabelle

            Return RegieAuftrag.SqlConnector.GetDataEdit(sql)
        End Function
    End Class
#End Region
End Class
