' Drives the report printing component from a test form. The constructor reads the data directory,
' the program directory and the ODBC connection setting from the registry, converts the connection
' string, runs App.Init and builds one FormAusdrucke instance that every handler shares. Each
' button builds a print job object with fixed sample arguments and passes it to Print, Preview or
' PDFExportAutoSave, or opens the template designer for a DruckFormnummern entry. Some handlers
' first change GlobalVar flags, paths or connection strings on the shared instance, and those
' changes remain in effect for every later click. On load, outside a debugger, a password prompt
' guards the form, and a wrong entry ends the application.
Option Compare Text

Imports lorreZo
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Belletra.Basis.ObjectHandler
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Funktionen
Imports Belletra.Basis.Enumerationen
Imports Belletra.Basis.Variables


Public Class Form1

    ''' <summary>
    ''' Created once in the constructor and shared by every handler. ConnectString,
    ''' ODBCConnectString, LokalerPfad and Datenpfad changed by Button1 or Button8 are never
    ''' restored.
    ''' </summary>
    Private objH As FormAusdrucke


    ''' <summary>
    ''' The steps run in a fixed order. Program mode, registry-derived paths and connection strings
    ''' are assigned before App.Init, and objH is created only after App.Init, then given both
    ''' connection strings and the program directory.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        App.Softwarehaus = 1

        ' An existing Server net mode is kept. A missing mode, or any other existing net mode, is
        ' replaced by Standalone with the Standard module mode.
        If App.ProgrammModus Is Nothing Then
            App.ProgrammModus = New ProgrammModus(ProgrammNetModusTyp.Standalone, ProgrammModulModusTyp.Standard)
        ElseIf App.ProgrammModus.ProgrammNetModus <> ProgrammNetModusTyp.Server Then
            App.ProgrammModus = New ProgrammModus(ProgrammNetModusTyp.Standalone, ProgrammModulModusTyp.Standard)
        End If


        RegistryStr.RegistryFirma = "DORDEREL-Buch"
        ' Both settings hold full file paths, and GetDirectoryName keeps only the directory part.
        ' For example, a DatenMDB value of X:\Data\db.mdb gives X:\Data.
        Dim pDB As String = System.IO.Path.GetDirectoryName(RegistryStr.GetSetting(RegistrySection.Programm, "DatenMDB"))
        Dim pPRG As String = System.IO.Path.GetDirectoryName(RegistryStr.GetSetting(RegistrySection.Programm, "ProgrammMDE"))

        ' A trailing backslash is added unless the directory already ends in one or ends in .MDB,
        ' compared case-insensitively. Tracing X:\Data: the last four characters are not .MDB and
        ' the last character is not a backslash, so pDB becomes X:\Data\ before it is stored as
        ' DatenPfad.
        If Strings.Right(pDB, 4).ToUpper <> ".MDB" Then
            If Strings.Right(pDB, 1) <> "\" Then
                pDB &= "\"
            End If
        End If

        App.ProgPfad.DatenPfad = pDB
        ' GetSQLADOString, called with False, converts the raw ODBC_Connect value. The same
        ' converted string goes to SqlConnect, Ressources.SQLConnection and objH.ConnectString.
        ' Only objH.ODBCConnectString receives the unconverted registry value.
        SqlConnect.ConnectionString = SqlHilf.GetSQLADOString(RegistryStr.GetSetting(RegistrySection.Programm, "ODBC_Connect"), False)

        Ressources.SQLConnection.ConnectionString = SqlHilf.GetSQLADOString(RegistryStr.GetSetting(RegistrySection.Programm, "ODBC_Connect"), False)
        ' Runs after the mode, data path and both connection strings are assigned, so
        ' initialisation works with those values.
        App.Init()
        objH = New lorreZo.FormAusdrucke
        objH.ConnectString = SqlHilf.GetSQLADOString(RegistryStr.GetSetting(RegistrySection.Programm, "ODBC_Connect"), False)
        objH.ODBCConnectString = RegistryStr.GetSetting(RegistrySection.Programm, "ODBC_Connect")
        ' BackslashAnhängen ends the program directory with a separator, the same form the data
        ' path was given above.
        objH.LokalerPfad = UtilString.BackslashAnhängen(pPRG)
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Replaces the raw ODBC string from the constructor with the converted SqlConnect string.
        ' Together with the fixed paths below, this stays on objH for all later clicks.
        objH.ODBCConnectString = SqlConnect.ConnectionString

        objH.LokalerPfad = "C:\libras\"
        objH.Datenpfad = "C:\libras\"
        objH.AusgabeBestellVorgang(307, 1, 3, "LfdNr", "", "", "", False)

    End Sub


    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.Bestellung, 1)
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click

        ' Unlike Button1, this replaces ConnectString rather than ODBCConnectString and points
        ' both paths at a different fixed folder. Whichever of the two buttons ran last decides
        ' the paths every later handler uses.
        objH.ConnectString = SqlConnect.ConnectionString
        objH.LokalerPfad = "C:\librasXP\"
        objH.Datenpfad = "C:\librasXP\"
        objH.AusgabeBestellVorgang(135647, 1, 1, "LfdNr", "", "", "", False)
    End Sub

    Private Sub cmd_PrintNotizblatt_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PrintNotizblatt.Click
        ' The Notizblatt handlers pass a third argument to clsAdressenNotizDruck, while the
        ' Notizliste handlers omit it. That is the only difference between the job objects built
        ' for the two forms.
        Dim objAdrNotizDruck As New clsAdressenNotizDruck(1, 1010, 43)
        objH.Print(objAdrNotizDruck, 0)
    End Sub

    Private Sub cmd_PrintNotizliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PrintNotizliste.Click
        Dim objAdrNotizDruck As New clsAdressenNotizDruck(1, 1010)
        objH.Print(objAdrNotizDruck, 0)
    End Sub

    Private Sub cmd_PreviewNotizblatt_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PreviewNotizblatt.Click
        Dim objAdrNotizDruck As New clsAdressenNotizDruck(1, 1010, 43)
        objH.Preview(objAdrNotizDruck)
    End Sub

    Private Sub cmd_DesignNotizblatt_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DesignNotizblatt.Click
        Dim objAdrNotizDruck As New clsAdressenNotizDruck(1, 1010, 43)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.NotizblattAdressen, 1)
    End Sub

    Private Sub cmd_PreviewNotizliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PreviewNotizliste.Click
        Dim objAdrNotizDruck As New clsAdressenNotizDruck(1, 1010)
        objH.Preview(objAdrNotizDruck)
    End Sub

    Private Sub cmd_DesignNotzliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DesignNotzliste.Click
        Dim objAdrNotizDruck As New clsAdressenNotizDruck(1, 1010)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.NotizlisteAdressen, 1)
    End Sub


    Private Sub cmd_PrintTelefonliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PrintTelefonliste.Click
        Dim objTeleDruck As New clsTelefonDruck(Nothing)
        objH.Print(objTeleDruck, 0)
    End Sub

    Private Sub cmd_PreviewTelefonliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PreviewTelefonliste.Click
        Dim objTeleDruck As New clsTelefonDruck(Nothing)
        objH.Preview(objTeleDruck)
    End Sub

    Private Sub cmd_DesignTelefonliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DesignTelefonliste.Click
        Dim objTeleDruck As New clsTelefonDruck(Nothing)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.TelefonListe, 1)
    End Sub



    Private Sub cmd_PrintDatenblatt_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PrintDatenblatt.Click
        Dim objDatenblattDruck As New clsDatenblattDruck(Nothing)
        objH.Print(objDatenblattDruck, 0)
    End Sub

    Private Sub cmd_PreviewDatenblatt_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PreviewDatenblatt.Click
        Dim objDatenblattDruck As New clsDatenblattDruck(Nothing)
        objH.Preview(objDatenblattDruck)
    End Sub

    Private Sub cmd_DesignDatenblatt_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DesignDatenblatt.Click
        Dim objDatenblattDruck As New clsDatenblattDruck(Nothing)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.Datenblatt, 1)
    End Sub


    Private Sub cmd_DesignKurzliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_DesignKurzliste.Click
        ' The design handler passes True as the second argument of clsKurzListeDruck, and the
        ' preview and print handlers pass False.
        Dim objKurzDruck As New clsKurzListeDruck(Nothing, True)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.Kurzliste, 1)
    End Sub

    Private Sub cmd_PreviewKurzliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PreviewKurzliste.Click
        Dim objKurzDruck As New clsKurzListeDruck(Nothing, False)
        objH.Preview(objKurzDruck)
    End Sub

    Private Sub cmd_PrintKurzliste_Click(sender As System.Object, e As System.EventArgs) Handles cmd_PrintKurzliste.Click
        Dim objKurzDruck As New clsKurzListeDruck(Nothing, False)
        objH.Print(objKurzDruck, 0)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' Printing passes False as the last argument of clsBriefDruck, and the design handler in
        ' Button4 passes True.
        Dim objBriefDruck As New clsBriefDruck(-1, 1, False)
        objH.Print(objBriefDruck, 0)
    End Sub

    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Dim objBriefDruck As New clsBriefDruck(-1, 1, True)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.Brief, 1)
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        Dim objEtikettDruck As New clsAdressEtikettDruck(1, 1010)
        objH.Print(objEtikettDruck, 0)
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Dim objEtikettDruck As New clsAdressEtikettDruck(1, 1010)
        objH.Preview(objEtikettDruck)
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim objEtikettDruck As New clsAdressEtikettDruck(1, 1010)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.Etikett, 1)
    End Sub

    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        ' Uses the parameterless constructor, unlike Button6, which previews a job built from
        ' explicit arguments.
        Dim objEtikettDruck As New clsAdressEtikettDruck
        objH.Preview(objEtikettDruck)
    End Sub

    Private Sub cmdDesignKassenBeleg_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignKassenBeleg.Click
        ' Kasse_BelegMitBild is global and persists after this click. This handler and Button13
        ' open the same 58 mm template and differ only in the value they assign to the flag.
        GlobalVar.Kasse_BelegMitBild = False
        Dim objKasseBelegDruck As New clsKassenBelegDruck(1, 1, False, KassenBelegeVorlage.Bon58m, True)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KassenBeleg58mm, 1)
    End Sub

    Private Sub cmdDesignKassenBelegA4_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignKassenBelegA4.Click
        ' Does not set Kasse_BelegMitBild, so the A4 design, like the A5 and A6 ones, uses
        ' whatever value the last click left. The receipt layouts pair with second OpenDesign
        ' arguments as follows: 58 mm with 1, A4 with 2, A5 with 3 and A6 with 4.
        Dim objKasseBelegDruck As New clsKassenBelegDruck(1, 1, False, KassenBelegeVorlage.BonA4, True)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegA4, 2)
    End Sub

    Private Sub cmdDesignKassenBelegA5_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignKassenBelegA5.Click
        Dim objKasseBelegDruck As New clsKassenBelegDruck(1, 1, False, KassenBelegeVorlage.A5, True)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KassenBelegA5, 3)
    End Sub

    Private Sub cmdDesignKassenAbschlussSonder_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignKassenAbschlussSonder.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KASSENABSCHLUSS_SONDER, 1)
    End Sub

    Private Sub cmdPrintKassenabschluss_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintKassenabschluss.Click
        Dim objDruck As New clsKassenAbschlussDruck(351, 1, "")
        ' The PDF auto-save target is registered on objH first. The printer name is then assigned,
        ' and Print runs last, so the job carries both settings when printed.
        objH.PDFExportAutoSave(objDruck, "C:\temp\Kassenabschluss.pdf")
        objDruck.Druckername = "(umgeleitet 21) Brother MFC-7460DN Printer"
        objH.Print(objDruck, 0)
    End Sub


    Private Sub cmdPreviewKassenAbschluss_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewKassenAbschluss.Click
        Dim objDruck As New clsKassenAbschlussDruck(2688, 1, "")
        objH.Preview(objDruck)
    End Sub


    Private Sub cmdDesignGutscheinliste_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignGutscheinliste.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.GutscheinListe, 1)
    End Sub

    Private Sub cmdPreviewGutscheinliste_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewGutscheinliste.Click
        Dim objVon As New Date(2016, 8, 10, 15, 44, 27)
        Dim objBis As New Date(2016, 9, 7, 15, 44, 27)
        ' Previews the Gutscheine list for a fixed window of about four weeks, with empty text and
        ' zero as the remaining arguments.
        Dim objDruck As New clsKasseGutscheinListeDruck(objVon, objBis, GutscheinListenTyp.Gutscheine, "", 0)
        objH.Preview(objDruck)
    End Sub

    Private Sub cmdDesignFinanzbericht_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignFinanzbericht.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.FINANZBERICHT, 1)
    End Sub

    Private Sub cmdPreviewFinanzbericht_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewFinanzbericht.Click

    End Sub

    Private Sub cmdPrintFinanzbericht_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintFinanzbericht.Click

    End Sub

    Private Sub cmdPrintGutscheinliste_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintGutscheinliste.Click
        ' The single-argument constructor selects only the Wertkartenforderungen list type. As
        ' with the Kassenabschluss print, the PDF target is registered before Print.
        Dim objWDruck As New clsKasseGutscheinListeDruck(GutscheinListenTyp.Wertkartenforderungen)
        objH.PDFExportAutoSave(objWDruck, "C:\temp\export.pdf")
        objH.Print(objWDruck, 0)
    End Sub

    Private Sub cmdDesignKassenAbschluss_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignKassenAbschluss.Click
        ' The same KASSENABSCHLUSS template opens from here with the flag False and from Button17
        ' with it True. Other handlers leave the flag as the last of these two clicks set it.
        GlobalVar.Kasse_ElektronischeUmsätzeNachMWST = False
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KASSENABSCHLUSS, 1)
    End Sub

    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        GlobalVar.Kasse_ElektronischeUmsätzeNachMWST = True
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KASSENABSCHLUSS, 1)
    End Sub

    ''' <summary>
    ''' No Handles clause attaches this routine, so a click on Button11 runs Button11_Click_1
    ''' instead. This routine sets BelegArt to Kassenbeleg before reading NeueNummer from
    ''' Nummernkreise.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs)
        Dim objNum As New Quatero.Basis.Nummernkreise
        objNum.BelegArt = Quatero.Basis.Nummernkreise.Beleg.Kassenbeleg
        Dim x As String = objNum.NeueNummer

    End Sub

    Private Sub cmdDesignAnzahlung_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignAnzahlung.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.ANZAHLUNGSLISTE, 1)
    End Sub

    Private Sub cmdPreviewAnzahlung_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewAnzahlung.Click
        Dim objVon As New Date(2015, 8, 10, 15, 44, 27)
        Dim objBis As New Date(2016, 9, 7, 15, 44, 27)
        ' The preview builds the job from a number plus AnzahlungsListenTyp.Alle, while the print
        ' handler passes only the list type.
        Dim objDruck As New clsKasseAnzahlungsListeDruck(1259, AnzahlungsListenTyp.Alle)
        objH.Preview(objDruck)
    End Sub

    Private Sub cmdPrintAnzahlung_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintAnzahlung.Click
        Dim objVon As New Date(2015, 8, 10, 15, 44, 27)
        Dim objBis As New Date(2016, 9, 7, 15, 44, 27)
        Dim objDruck As New clsKasseAnzahlungsListeDruck(AnzahlungsListenTyp.Alle)
        objH.Print(objDruck, 0)
    End Sub

    Private Sub cmdPrintVorgangListe_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintVorgangListe.Click
        Dim objVon As New Date(2015, 8, 10, 0, 0, 1)
        Dim objBis As New Date(2016, 9, 7, 23, 59, 59)
        ' The window runs from one second after midnight on the first day to 23:59:59 on the last,
        ' so both end days are covered almost in full.
        Dim objDruck As New clsKasseVorgangsListeDruck(New clsKasseVorgangsListeParameter(objVon, objBis, 1, 0, False))
        objH.Print(objDruck, 0)
    End Sub

    Private Sub cmdPreviewVorgangListe_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewVorgangListe.Click
        Dim objVon As New Date(2020, 3, 3, 0, 59, 26)
        Dim objBis As New Date(2020, 3, 3, 23, 28, 7)
        Dim objP As New clsKasseVorgangsListeParameter(objVon, objBis, 2, 2, False)
        ' SELECT_ALL is set on the parameter object before that object is passed to the job
        ' constructor.
        objP.SELECT_ALL = True
        Dim objDruck As New clsKasseVorgangsListeDruck(objP)
        objH.Preview(objDruck)
    End Sub

    Private Sub cmdDesignVorgangListe_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignVorgangListe.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.VorgangsListeForm, 1)
    End Sub

    Private Sub cmdDesignJahresabrechnung_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignJahresabrechnung.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.JahresAbrechnung, 1)
    End Sub

    Private Sub cmdPrintJahresAbrechnung_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintJahresAbrechnung.Click
        ' The period covers the twelve months before the click. Now is read twice, so the end
        ' point is a moment later than the base of the start.
        Dim objDruck As New clsKasseJahresAbrechnung(417, 1, Now.AddYears(-1), Now, 0, 0)
        objH.Print(objDruck, 0)
    End Sub

    Private Sub cmdPreviewJahresabrechnung_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewJahresabrechnung.Click
        Dim objDruck As New clsKasseJahresAbrechnung(1, 1, Now.AddYears(-1), Now, 0, 0)
        objH.Preview(objDruck)
    End Sub

    Private Sub cmdPrintKassenbeleg_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintKassenbeleg.Click
        Dim objBelegDruck As New clsKassenBelegDruck(1, 177, False, KassenBelegeVorlage.Bon58m, False)
        ' The last constructor argument is False here and True in the design handlers. The job
        ' targets the named receipt printer before Print is called.
        objBelegDruck.DruckerName = "EPSON TM-T88VI Receipt"
        objH.Print(objBelegDruck, 0)
    End Sub

    Private Sub cmdPreviewKassenBeleg_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewKassenBeleg.Click
        GlobalVar.Kasse_BelegMitBild = False
        ' Sets the picture flag to False before this receipt output, while Button14 sets it to
        ' True for another receipt.
        objH.AusgabeKassenbeleg(2, 19966, True, False)
    End Sub

    Private Sub cmdPrintAusgabeKonten_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintAusgabeKonten.Click
        ' Year to date: the start is 00:00:01 on the first day of the current year and the end is
        ' the moment of the click. For example, a click in any month gives a range starting at the
        ' beginning of that same year.
        Dim startPeriode As New Date(Now.Year, 1, 1, 0, 0, 1)
        Dim objDruck As New clsKasseAusgabenDetailsDruck(1, 1, startPeriode, Now)
        objH.Print(objDruck, 0)
    End Sub

    Private Sub cmdDesignAusgabeKonten_Click(sender As System.Object, e As System.EventArgs) Handles cmdDesignAusgabeKonten.Click
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.AusgabeKonten, 1)
    End Sub

    Private Sub cmdPreviewAusgabeKonten_Click(sender As System.Object, e As System.EventArgs) Handles cmdPreviewAusgabeKonten.Click
        Dim startPeriode As New Date(Now.Year, 1, 1, 0, 0, 1)
        Dim objDruck As New clsKasseAusgabenDetailsDruck(1, 1, startPeriode, Now)
        objH.Preview(objDruck)
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click

        ' Uses the A6 receipt layout, which goes with template number 4 in OpenDesign.
        Dim objKasseBelegDruck As New clsKassenBelegDruck(1, 1, False, KassenBelegeVorlage.A6, True)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KassenBeleg6mm, 4)
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        GlobalVar.Kasse_BelegMitBild = True
        Dim objKasseBelegDruck As New clsKassenBelegDruck(1, 1, False, KassenBelegeVorlage.Bon58m, True)
        objH.OpenDesign(RegistrierteDruckvorlagen.DruckFormnummern.KassenBeleg58mm, 1)
    End Sub

    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        GlobalVar.Kasse_BelegMitBild = True
        objH.AusgabeKassenbeleg(1, 48, True, False)
    End Sub

    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click

        ' Button16, Button11 and Button15 send the same sample text through AusgabeSimpleBonPrint
        ' and differ only in PrintMode: Print, Preview and Design.
        objH.AusgabeSimpleBonPrint("test", "", FormAusdrucke.PrintMode.Print)

    End Sub

    Private Sub Button11_Click_1(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        objH.AusgabeSimpleBonPrint("test", "", FormAusdrucke.PrintMode.Preview)
    End Sub

    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        objH.AusgabeSimpleBonPrint("test", "", FormAusdrucke.PrintMode.Design)
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The prompt is skipped whenever a debugger is attached. The input is upper-cased, and
        ' under Option Compare Text the <> comparison ignores case anyway. On a mismatch a message
        ' is shown and End stops the whole application immediately, before the form is used.
        If Not Debugger.IsAttached Then
            Dim s As String = EvrovanEingabeBox.ShowPasswordEingabe("Passwort", "Authorisierung erforderlich", "").ToString.ToUpper
            If s <> "PASSWORT_PLATZHALTER" Then
                EvrovanMsgBox.Show("Password nicht korrekt, Aktion wird abgebrochen", EvrovanMsgBoxStyle.ButtonOKOnly)
                End
            End If
        End If
    End Sub

End Class
