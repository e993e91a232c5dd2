Imports System.Windows.Forms
Imports System.Web
Imports System.IO
Imports System.Text
Imports GALRIVIK.ObjectHandler.GlobaleVariablen
Imports System.Globalization

Public Class clsGrunddaten


    ' Grunddatenklasse 
    ' * Hält alle Programmspezifischen Einstellungen
    ' Die Federt die ganzen Zugriffsklassen

#Region "Property & Gets"

    Private objBratavanZugang As clsBratavanZugang
    Private objKOEZugang As clsKOEZugang
    Private objKNVZugang As clsKNVZugang
    Private objVLBZugang As clsVLBZugang
    Private objUmbreitZugang As clsUmbreitZugang
    Private objZVABZugang As clsZVABZugang
    Private objAllgemein As clsAllgemein
    Private objLibrasZugang As clsLibrasZugang
    Private objAmazonZugang As clsAmazonZugang
    Private objBooklookerZugang As clsBooklookerZugang
    Private objIBUZugang As clsIBUZugang
    Private objSettingsOrder As clsSettingsOrder
    Private nutzergruppenmodus As clsBenutzergruppenmodus
    Private objBuchfreundZugang As clsBuchfreundZugang
    Private objImport As clsSettingsImport
    Private objBelletraZugang As clsBelletraWebserviceZugang
    Public Shared SaveXMLPath As String = System.Windows.Forms.Application.StartupPath.ToString & "\settings.xml"
#End Region


#Region "Properties"

    Property BratavanZugang() As clsBratavanZugang
        Get
            If objBratavanZugang Is Nothing Then
                objBratavanZugang = New clsBratavanZugang
            End If
            Return objBratavanZugang
        End Get
        Set(value As clsBratavanZugang)
            objBratavanZugang = value
        End Set
    End Property

    Property KNVZugang() As clsKNVZugang
        Get
            If objKNVZugang Is Nothing Then
                objKNVZugang = New clsKNVZugang
            End If
            Return objKNVZugang
        End Get
        Set(value As clsKNVZugang)
            objKNVZugang = value
        End Set
    End Property

    Property KOEZugang() As clsKOEZugang
        Get
            If objKOEZugang Is Nothing Then
                objKOEZugang = New clsKOEZugang
            End If
            Return objKOEZugang
        End Get
        Set(value As clsKOEZugang)
            objKOEZugang = value
        End Set
    End Property

    Property VLBZugang() As clsVLBZugang
        Get
            If objVLBZugang Is Nothing Then
                objVLBZugang = New clsVLBZugang
            End If
            Return objVLBZugang
        End Get
        Set(value As clsVLBZugang)
            objVLBZugang = value
        End Set
    End Property

    Property UmbreitZugang() As clsUmbreitZugang
        Get
            If objUmbreitZugang Is Nothing Then
                objUmbreitZugang = New clsUmbreitZugang
            End If
            Return objUmbreitZugang
        End Get
        Set(value As clsUmbreitZugang)
            objUmbreitZugang = value
        End Set
    End Property

    Property ZVABZugang() As clsZVABZugang
        Get
            If objZVABZugang Is Nothing Then
                objZVABZugang = New clsZVABZugang
            End If
            Return objZVABZugang
        End Get
        Set(value As clsZVABZugang)
            objZVABZugang = value
        End Set
    End Property

    Property Allgemein() As clsAllgemein
        Get
            If objAllgemein Is Nothing Then
                objAllgemein = New clsAllgemein
            End If
            Return objAllgemein
        End Get
        Set(value As clsAllgemein)
            objAllgemein = value
        End Set
    End Property
    Property LibrasZugang() As clsLibrasZugang
        Get
            If objLibrasZugang Is Nothing Then
                objLibrasZugang = New clsLibrasZugang
            End If
            Return objLibrasZugang
        End Get
        Set(value As clsLibrasZugang)
            objLibrasZugang = value
        End Set
    End Property

    Property AmazonZugang() As clsAmazonZugang
        Get
            If objAmazonZugang Is Nothing Then
                objAmazonZugang = New clsAmazonZugang
            End If
            Return objAmazonZugang
        End Get
        Set(value As clsAmazonZugang)
            objAmazonZugang = value
        End Set
    End Property

    Property BooklookerZugang() As clsBooklookerZugang
        Get
            If objBooklookerZugang Is Nothing Then
                objBooklookerZugang = New clsBooklookerZugang
            End If
            Return objBooklookerZugang
        End Get
        Set(value As clsBooklookerZugang)
            objBooklookerZugang = value
        End Set
    End Property

    Property IBUZugang() As clsIBUZugang
        Get
            If objIBUZugang Is Nothing Then
                objIBUZugang = New clsIBUZugang
            End If
            Return objIBUZugang
        End Get
        Set(value As clsIBUZugang)
            objIBUZugang = value
        End Set
    End Property

    Property BuchfreundZugang() As clsBuchfreundZugang
        Get
            If objBuchfreundZugang Is Nothing Then
                objBuchfreundZugang = New clsBuchfreundZugang
            End If
            Return objBuchfreundZugang
        End Get
        Set(value As clsBuchfreundZugang)
            objBuchfreundZugang = value
        End Set
    End Property

    Property SettingsOrder() As clsSettingsOrder
        Get
            If objSettingsOrder Is Nothing Then
                objSettingsOrder = New clsSettingsOrder
            End If
            Return objSettingsOrder
        End Get
        Set(value As clsSettingsOrder)
            objSettingsOrder = value
        End Set
    End Property

    Property Benutzergruppenmodus() As clsBenutzergruppenmodus
        Get
            If nutzergruppenmodus Is Nothing Then
                nutzergruppenmodus = New clsBenutzergruppenmodus
            End If
            Return nutzergruppenmodus
        End Get
        Set(value As clsBenutzergruppenmodus)
            nutzergruppenmodus = value
        End Set
    End Property

    Public Property Import() As clsSettingsImport
        Get
            If objImport Is Nothing Then
                objImport = New clsSettingsImport
            End If
            Return objImport
        End Get
        Set(value As clsSettingsImport)
            objImport = value
        End Set
    End Property

    Public Property BelletraZugang() As clsBelletraWebserviceZugang
        Get
            If objBelletraZugang Is Nothing Then
                objBelletraZugang = New clsBelletraWebserviceZugang
            End If
            Return objBelletraZugang
        End Get
        Set(value As clsBelletraWebserviceZugang)
            objBelletraZugang = value
        End Set
    End Property
#End Region
    Public Sub checkFirstStart(Optional withWelcome As Boolean = False)

        Dim lastLibrasServer As String = ""
        Dim b As Boolean
        Dim objDemo As clsDemo = New clsDemo
        Dim objutil As clsUtils = New clsUtils
        Dim Zugangtester As TestZugang = New TestZugang

        b = GlobaleVariablen.REG.getNetStart(False)

        If withWelcome Then
            ShowWelcomeScreen()
        End If


        If (Allgemein.isKoeSetup) Then
            startKoeConfigWizzard()
            ObjectHandler.GlobaleVariablen.REG.setNetStart(False)
        ElseIf (b) Then
            ObjectHandler.GlobaleVariablen.REG.setNetStart(False)

            objDemo.CreateDemoReg()

            If (objutil.showMessageYesNo("Die automatische Konfiguration von GALRIVIK wurde scheinbar noch nicht durchgeführt. Soll die Konfiguation jetzt gestartet werden?", "GALRIVIK Konfiguration", "Konfigurationswizzard starten", "GALRIVIK starten", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then

                If (objutil.showMessageYesNo("Sollen Einstellungen aus einer anderen GALRIVIK Installation übernommen werden?", "Einstellungen übernehmen", "Einstellungen importieren", "Automatische Konfiguration", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then

                    Dim fldBrowser As New FolderBrowserDialog
                    If (fldBrowser.ShowDialog = Windows.Forms.DialogResult.OK) Then
                        If (System.IO.File.Exists(Application.StartupPath & "\settings.xml")) Then
                            System.IO.File.Delete(Application.StartupPath & "\settings.xml")
                        End If

                        If (File.Exists(fldBrowser.SelectedPath & "\settings.xml.bkp")) Then

                            Try
                                System.IO.File.Copy(fldBrowser.SelectedPath & "\settings.xml.bkp", Application.StartupPath & "\settings.xml")

                                objutil.showMessageOK("Einstellungen wurden zurückgesichert. GALRIVIK wird jetzt beendet. Bitte starten Sie GALRIVIK neu.", "Import erfolgreich")

                            Catch ex As Exception


                            End Try

                            End
                        Else
                            objutil.showMessageOK("Es konnte keine Sicherung gefunden werden. Bitte stellen Sie sicher, dass Sie den richtigen Pfad ausgewählt haben", "Keine Sicherung gefunden")
                        End If
                    Else
                        objutil.showMessageOK("Es wurde kein Pfad ausgewählt. Aktion wird abgebrochen", "Pfad fehlt")
                    End If

                Else

                    'Formular auf die Oberste Stelle setzen
                    Zugangtester.Show()
                    Zugangtester.BringToFront()

                    checkBibwinExist(objutil, Zugangtester)

                    checkConnectionStringLiBras()

                    checkKOEWebExist(objutil, Zugangtester)

                    If (objutil.showMessageYesNo("Sollen die Zugangsdaten nun getestet werden?", "Zugangsdaten Testen", "Zugangsdaten testen", "Ohne Test fortfahren", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then
                        Zugangtester.TestAlleZugangsdaten()
                    End If

                    If (objutil.showMessageYesNo("Die Einstellungen wurden erfolgreich übernommen. Nordsoft empfiehlt GALRIVIK neu zu starten um alle Einstellungen sicher zu übernehmen.", "Neustart erforderlich", "GALRIVIK neu starten", "GALRIVIK nicht neu starten", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then
                        Application.Restart()
                    End If
                End If
            End If
        ElseIf GlobaleVariablen.REG.getDE_MODE("") = "RESET" Or GetSetting("GALRIVIK", "Settings", "DE_MODE") = "RESET" Then
            objDemo.CreateDemoReg()
            Exit Sub
        End If
    End Sub

    Private Sub startKoeConfigWizzard()
        Dim objWizzard As New KOEWizzard
        Dim objutil As New clsUtils
        Dim objXML As clsXML

        objutil.setlocation(objWizzard, ObjectHandler.frmSplashscreen)
        objWizzard.ShowDialog()

        If (objWizzard.SetupOK = True) Then
            objXML = New clsXML
            ObjectHandler.Grunddaten.Allgemein.isKoeSetup = False
            objXML.SavePropertiesToXML(ObjectHandler.Grunddaten, SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)
        End If
    End Sub

    Sub ShowWelcomeScreen()
        If Not ObjectHandler.GlobaleVariablen.REG.getHideWelcomeScreen("false") Then
            My.Forms.Welcome.ShowDialog()
        End If
    End Sub

    Public Sub checkBibwinExist(ByVal objutil As clsUtils, ByVal Zugangtester As TestZugang)

        If (System.IO.File.Exists("C:\ProgramData\bibwin\bibwin.ini")) Then
            If (objutil.showMessageYesNo("Es wurde eine BibWin Installation gefunden. Soll GALRIVIK versuchen die Einstellungen aus BibWin zu übernehmen?", "Import", "BibWin Einstellungen übernehmen", "Nichts übernehmen", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then
                getBibWinConfig("C:\ProgramData\bibwin\bibwin.ini", Zugangtester)
            End If
        ElseIf (System.IO.File.Exists("C:\Dokumente und Einstellungen\All Users\Anwendungsdaten\bibwin\bibwin.ini")) Then
            If (objutil.showMessageYesNo("Es wurde eine BibWin Installation gefunden. Soll die GALRIVIK versuchen die Einstellungen aus BibWin zu übernehmen?", "Import", "BibWin Einstellungen übernehmen", "Nichts übernehmen", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then
                getBibWinConfig("C:\Dokumente und Einstellungen\All Users\Anwendungsdaten\bibwin\bibwin.ini", Zugangtester)
            End If

        ElseIf (System.IO.File.Exists("C:\Documents and Settings\All Users\Application Data\bibwin\bibwin.ini")) Then
            If (objutil.showMessageYesNo("Es wurde eine BibWin Installation gefunden. Soll die GALRIVIK versuchen die Einstellungen aus BibWin zu übernehmen?", "Import", "BibWin Einstellungen übernehmen", "Nichts übernehmen", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then
                getBibWinConfig("C:\Documents and Settings\All Users\Application Data\bibwin\bibwin.ini", Zugangtester)
            End If
        End If
    End Sub


    Private Sub getBibWinConfig(ByVal path As String, ByVal Zugangtester As TestZugang)

        Dim currentDatabase As String
        Dim objXML As New clsXML

        currentDatabase = ""
        If System.IO.File.Exists(path) Then
            Try
                Dim tr As StreamReader = System.IO.File.OpenText(path)
                'Bibwinimport beginnen

                Zugangtester.AddEntry("Bibwin Einstellungen werden importiert")
                Zugangtester.AddEntry("")

                Dim strLine As String
                Do
                    strLine = tr.ReadLine

                    checkAndWriteConfig(strLine, currentDatabase, Zugangtester)

                    If strLine Is Nothing Then
                        Exit Do
                    End If

                Loop Until strLine Is Nothing

                objXML.SavePropertiesToXML(ObjectHandler.Grunddaten, SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)

                ObjectHandler.FormSettings.loadOptions()

                tr.Close()
                Zugangtester.AddEntry("")
                Zugangtester.AddEntry("Die Einstellungen wurden erfolgreich übernommen.")

            Catch e As Exception

            End Try
        End If
    End Sub

    Public Sub checkKOEWebExist(ByVal objutil As clsUtils, ByVal Zugangtester As TestZugang)

        If (System.IO.File.Exists("C:\Programme\KOEWEB\koeweb.ini")) Then
            If (objutil.showMessageYesNo("Es wurde eine KOEWEB Installation gefunden. Soll GALRIVIK versuchen die Einstellungen aus KOEWEB zu übernehmen?", "Einstellungen übernehmen", "KoeWeb Einstellungen übernehmen", "Nicht übernehmen", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then
                getKOEWEBConfig("C:\Programme\KOEWEB\koeweb.ini", objutil, Zugangtester)
            End If
        ElseIf (System.IO.File.Exists("C:\koenemann\KOEWEB\koeweb.ini")) Then
            If (objutil.showMessageYesNo("Es wurde eine KOEWEB Installation gefunden. Soll GALRIVIK versuchen die Einstellungen aus KOEWEB zu übernehmen?", "Einstellungen übernehmen", "KoeWeb Einstellungen übernehmen", "Nicht übernehmen", MessageBoxStyle.Standard) = MsgBoxResult.Yes) Then
                getKOEWEBConfig("C:\koenemann\KOEWEB\koeweb.ini", objutil, Zugangtester)
            End If
        End If

    End Sub

    Private Sub getKOEWEBConfig(ByVal path As String, ByVal objutil As clsUtils, ByVal Zugangtester As TestZugang)
        Dim objXML As New clsXML

        If System.IO.File.Exists(path) Then
            Try
                Dim tr As StreamReader = System.IO.File.OpenText(path)
                'KOEWEB-Import beginnen

                Zugangtester.AddEntry("KOEWEB Einstellungen werden importiert")

                Dim strLine As String
                Do
                    strLine = tr.ReadLine

                    If strLine Is Nothing Then
                        Exit Do
                    End If

                    If (strLine.Contains("USER=")) Then
                        ObjectHandler.Grunddaten.KOEZugang.propBenutzer = Replace(strLine, "USER=", "")
                        ObjectHandler.Grunddaten.KOEZugang.propVerkehrsnummer = ObjectHandler.Grunddaten.KOEZugang.propBenutzer
                        ObjectHandler.Grunddaten.KOEZugang.propOnlineBenutzen = True
                    ElseIf (strLine.Contains("PASSWORT=")) Then
                        ObjectHandler.Grunddaten.KOEZugang.propPassword = objutil.showInputBox("Bitte geben Sie das Passwort ein, mit dem Sie sich bei BiblosWeb anmelden.", "BiblosWeb Passwort", "", True, "1")
                    ElseIf (strLine.Contains("SZAHL=")) Then
                        ObjectHandler.Grunddaten.KOEZugang.propRecordsPerRead = Replace(strLine, "SZAHL=", "")
                    End If

                Loop Until strLine Is Nothing

                objXML.SavePropertiesToXML(ObjectHandler.Grunddaten, SaveXMLPath, ObjectHandler.GlobalPath.GlobalPath)

                ObjectHandler.FormSettings.loadOptions()

                tr.Close()
                Zugangtester.AddEntry("")

            Catch e As Exception

            End Try
        End If

    End Sub

    Private Sub createTicket(ByVal objSupport As SupportTicket, ByVal objutil As clsUtils)
        objutil.setlocation(objSupport, ObjectHandler.MainForm)
        objSupport.txtBeschreibung.Enabled = False
        objSupport.Wunschtermin.Enabled = False
        objSupport.ShowDialog()

        objutil.showMessageOK("GALRIVIK wird nun beendet.", "Beenden")
    End Sub


    Private Sub checkAndWriteConfig(ByVal str As String, ByRef curDB As String, ByVal ZugangTester As TestZugang)

        Dim objutil As New clsString

#Region "Auslesen der BibWinZugansdaten"
        If (Not str = "") Then
            'Lineweise importieren
            If (str.Contains("[")) Then
                Select Case str
                    Case "[knvonline]"
                        curDB = str

                    Case "[VLB2000]"
                        curDB = str

                    Case "[BRATAVANOnline]"
                        curDB = str

                    Case "[ubitweb]"
                        curDB = str

                    Case Else
                        curDB = ""
                End Select
            End If

            If (str.Contains("vlbonline=")) Then
                ObjectHandler.Grunddaten.VLBZugang.propOnlineBenutzen = CBool(Right(str, 1))
            ElseIf (str.Contains("MAXTREFFER=")) Then
                ObjectHandler.Grunddaten.KNVZugang.propRecordsPerRead = objutil.getStringAfterString(str, "=")
                ObjectHandler.Grunddaten.KOEZugang.propRecordsPerRead = objutil.getStringAfterString(str, "=")
                ObjectHandler.Grunddaten.BratavanZugang.propRecordsPerRead = objutil.getStringAfterString(str, "=")
                ObjectHandler.Grunddaten.UmbreitZugang.propRecordsPerRead = objutil.getStringAfterString(str, "=")
                ObjectHandler.Grunddaten.VLBZugang.propRecordsPerRead = objutil.getStringAfterString(str, "=")
            ElseIf (str.Contains("stapelziel=")) Then
                ObjectHandler.Grunddaten.Allgemein.propExportPfad = objutil.getStringAfterString(str, "=")
                ObjectHandler.Grunddaten.Allgemein.propExportTXT = True
                ObjectHandler.Grunddaten.Allgemein.propExportXML = False
            ElseIf (str.Contains("Passwort=") Or str.Contains("passwort=") Or str.Contains("pw=")) Then
                Select Case (curDB)
                    Case "[knvonline]"
                        ObjectHandler.Grunddaten.KNVZugang.propPassword = objutil.getStringAfterString(str, "=")
                        If Not ObjectHandler.Grunddaten.KNVZugang.propPassword = "" Then ZugangTester.AddEntry("KNV Zugangsdaten wurden in bibwin ini gefunden")
                    Case "[VLB2000]"
                        ObjectHandler.Grunddaten.VLBZugang.propPassword = objutil.getStringAfterString(str, "=")
                        If Not ObjectHandler.Grunddaten.VLBZugang.propPassword = "" Then ZugangTester.AddEntry("VLB Zugangsdaten wurden in bibwin ini gefunden")
                    Case "[BRATAVANOnline]"
                        ObjectHandler.Grunddaten.BratavanZugang.propPassword = objutil.getStringAfterString(str, "=")
                        If Not ObjectHandler.Grunddaten.BratavanZugang.propPassword = "" Then ZugangTester.AddEntry("Bratavan Zugangsdaten wurden in bibwin ini gefunden")
                    Case "[ubitweb]"
                        ObjectHandler.Grunddaten.UmbreitZugang.propPassword = objutil.getStringAfterString(str, "=")
                        If Not ObjectHandler.Grunddaten.UmbreitZugang.propPassword = "" Then ZugangTester.AddEntry("umbreit Zugangsdaten wurden in bibwin ini gefunden")
                End Select
            ElseIf (str.Contains("Benutzername=") Or str.Contains("username=") Or str.Contains("user=")) Then
                Select Case (curDB)
                    Case "[knvonline]"
                        ObjectHandler.Grunddaten.KNVZugang.propBenutzer = objutil.getStringAfterString(str, "=")
                        ObjectHandler.Grunddaten.KNVZugang.propVerkehrsnummer = Replace(objutil.getStringAfterString(str, "="), "V", "")

                    Case "[VLB2000]"
                        ObjectHandler.Grunddaten.VLBZugang.propBenutzer = objutil.getStringAfterString(str, "=")
                        ObjectHandler.Grunddaten.VLBZugang.propVerkehrsnummer = Replace(objutil.getStringAfterString(str, "="), "V", "")

                    Case "[BRATAVANOnline]"
                        ObjectHandler.Grunddaten.BratavanZugang.propBenutzer = objutil.getStringAfterString(str, "=")
                        ObjectHandler.Grunddaten.BratavanZugang.propVerkehrsnummer = Replace(objutil.getStringAfterString(str, "="), "V", "")

                    Case "[ubitweb]"
                        ObjectHandler.Grunddaten.UmbreitZugang.propBenutzer = objutil.getStringAfterString(str, "=")
                        ObjectHandler.Grunddaten.UmbreitZugang.propVerkehrsnummer = Replace(objutil.getStringAfterString(str, "="), "V", "")

                End Select

            ElseIf (str.Contains("knvonlineEnabled=")) Then
                If (curDB = "[knvonline]") Then
                    ObjectHandler.Grunddaten.KNVZugang.propOnlineBenutzen = CBool(objutil.getStringAfterString(str, "="))
                    ObjectHandler.Grunddaten.KNVZugang.propUseDB = UseDBArt.Aktiv
                    ObjectHandler.Grunddaten.KNVZugang.propUseDB_KNVBG = UseDBArt.Deaktiviert
                End If

            ElseIf (str.Contains("enabled")) Then
                If (curDB = "[BRATAVANOnline]") Then
                    ObjectHandler.Grunddaten.BratavanZugang.propOnlineBenutzen = CBool(objutil.getStringAfterString(str, "="))
                    ObjectHandler.Grunddaten.BratavanZugang.propUseDB_Bratavan = UseDBArt.Aktiv
                ElseIf (curDB = "[ubitweb]") Then
                    ObjectHandler.Grunddaten.UmbreitZugang.propOnlineBenutzen = CBool(objutil.getStringAfterString(str, "="))
                    ObjectHandler.Grunddaten.UmbreitZugang.propUseDB_Umbreit = UseDBArt.Aktiv
                End If
            End If

        End If
#End Region

        objutil = Nothing

    End Sub

    Sub ShowTips(ByVal show As Boolean)
        If (show) Then
            Dim objUtils As New clsUtils
            If (Allgemein.showTip = True) Then
                Dim objhinweis As New Hinweise
                objhinweis.Show()
                objhinweis.BringToFront()
                objhinweis.Update()
            End If
        End If
    End Sub

    Sub checkConnectionStringLiBras()

        Dim strConnString(), SQL_dbName, SQL_ServerName, _
        Nativ, Connection, SQL_Uid, SQL_pwd As String

        Dim objShell As Object = Nothing

        SQL_dbName = ""
        SQL_ServerName = ""
        Nativ = ""
        Connection = ""
        SQL_Uid = ""
        SQL_pwd = ""

        Try

            Try
                objShell = _
                    Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                    "Software\VB and VBA Program Settings\dordeRel-Buch\System\").GetValue("ODBC_Connect")

                If (objShell = Nothing) Then
                    ObjectHandler.MainForm.SetInfoLeiste("ConnectionsString konnte nicht gefunden werden", HinweisTyp.Vorsicht)
                End If

            Catch ex As Exception
                ObjectHandler.MainForm.SetInfoLeiste("Fehler beim öffnen der Registry", HinweisTyp.Vorsicht)
            End Try

            If (Not (objShell.ToString = String.Empty)) Then

                strConnString = objShell.ToString.Split(";"c)

                For i = 0 To strConnString.Length - 1

                    If (UCase(strConnString(i)).Contains("SERVER=")) Then
                        SQL_ServerName = Replace(UCase(strConnString(i)), "SERVER=", "", 1, 1)
                    ElseIf (UCase(strConnString(i)).Contains("DATABASE=")) Then
                        SQL_dbName = Replace(UCase(strConnString(i)), "DATABASE=", "", 1, 1)
                    ElseIf (UCase(strConnString(i)).Contains(UCase("Trusted_Connection="))) Then
                        Nativ = Replace(UCase(strConnString(i)), UCase("Trusted_Connection="), "", 1, 1)
                    ElseIf (UCase(strConnString(i)).Contains("UID=")) Then
                        SQL_Uid = Replace(strConnString(i), "UID=", "", 1, -1, CompareMethod.Text)
                    ElseIf (UCase(strConnString(i)).Contains("PWD=")) Then
                        SQL_pwd = Replace(strConnString(i), "PWD=", "", 1, -1, CompareMethod.Text)
                    End If

                Next


                Connection = "Server=" & _
                SQL_ServerName & "; Database=" & _
                SQL_dbName & "; "


                If ((Not Nativ = String.Empty) AndAlso (UCase(Nativ) = "YES")) Then
                    Connection = Connection & "Trusted_Connection=True;"
                End If

                If (Not SQL_Uid = String.Empty) And _
                    (Not SQL_pwd = String.Empty) Then
                    Connection = Connection & _
                        "User ID=" & SQL_Uid & ";" & _
                        "Password=" & SQL_pwd & ";" & _
                        "Trusted_Connection=False;"
                End If

                Connection = Connection & "Connection Timeout=10;MultipleActiveResultsets=True;"


                SaveConnectionString(Connection, ObjectHandler.FormSettings)

            End If

        Catch ex As Exception
            ObjectHandler.MainForm.SetInfoLeiste("Fehler beim ermitteln des Connection Strings.", HinweisTyp.Vorsicht)
        End Try

    End Sub

    ''' <summary>
    ''' Speichert die ConnnectionString ab und setzt diese in die Textbox der 
    ''' Einstellungsformularuebersicht
    ''' </summary>
    ''' <param name="ConnectionString">Connection String</param>
    ''' <param name="formsettings">Settingsformular</param>
    ''' <remarks></remarks>
    Private Sub SaveConnectionString(ByVal ConnectionString As String, ByRef formsettings As frmSettings)
        If Not ConnectionString = String.Empty Then
            formsettings.txt_LIBRAS_ConnectionString.Text = ConnectionString
            ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS = ConnectionString
        End If
    End Sub

#Region "Online Authentifizierung"

    Private Function interpretReturnValue(ByVal tempString() As String, _
    ByVal regdata As clsRegData) As Boolean

        Dim objutil As New clsUtils

        Try
            ObjectHandler.GlobaleVariablen.setOnlineKundenID(tempString(5))
        Catch ex As Exception
            ObjectHandler.GlobaleVariablen.setOnlineKundenID("n.v.")
        End Try

        Try
            If (tempString(4).Equals(("1"))) Then ObjectHandler.GlobaleVariablen.online_isKOEMODE = True Else ObjectHandler.GlobaleVariablen.online_isKOEMODE = False
            ObjectHandler.GlobaleVariablen.online_NumberOfPlaces = CInt(tempString(1))

            If (tempString(0).Equals("0")) Then
                'Demoversion
                ObjectHandler.GlobaleVariablen.online_isRegistered = False


                'Ubrig bleibende Demotage abrufen
                ObjectHandler.GlobaleVariablen.online_DaysLeft = CInt(tempString(3))

                Select Case tempString(3)
                    Case "99"
                        ObjectHandler.GlobaleVariablen.online_isRegistered = True
                        Return True

                    Case "20", "10", "5", "3"
                        objutil.showMessageOK("Diese Demoversion läuft noch " & tempString(3) & " Tage.", "Demoversion")

                    Case "1"
                        objutil.showMessageOK("Diese Demoversion läuft noch einen Tag.", "Demoversion")

                End Select

                If (CInt(tempString(3)) > 0) Then

                    'Demoversion
                    'Ubrig bleibende Demotage hinzufügen
                    ObjectHandler.MainForm.Text = "GALRIVIK - Diese Demoversion läuft noch " & tempString(3) & " Tage"

                    'Login loggen
                    Me.doSessionLogin(regdata, objutil)

                    Return True
                Else
                    ObjectHandler.GlobaleVariablen.DemoExpired = True

                    Dim demoLastUsed As Date
                    Try
                        demoLastUsed = Date.ParseExact(ObjectHandler.Grunddaten.Allgemein.DemoLastUsedDate, "yyyy-MM-dd", CultureInfo.InvariantCulture)
                    Catch ex As Exception
                        demoLastUsed = DateTime.Now.Subtract(New TimeSpan(1, 0, 0, 0))
                    End Try

                    If DateDiff(DateInterval.Day, demoLastUsed, DateTime.Now) >= 1 Then
                        If ObjectHandler.Grunddaten.Allgemein.DemoRequestsToday = 99 Then
                            ObjectHandler.MainForm.demoSearchCount = 0
                        Else
                            ObjectHandler.MainForm.demoSearchCount = ObjectHandler.Grunddaten.Allgemein.DemoRequestsToday
                        End If
                        objutil.showMessageOK("Diese Demoversion ist abgelaufen. Es steht Ihnen nur noch eine begrenzte Anzahl von Suchanfragen für den heutigen Tag zur Verfügung.", "Fehler")
                    Else
                        objutil.showMessageOK("Diese Demoversion ist abgelaufen. Sie haben keine freien Suchanfragen mehr verfügbar.", "Fehler")
                        ObjectHandler.MainForm.demoSearchCount = 6
                    End If
                    Return True
                End If

            Else
                'Vollversion
                'Ubrig bleibende Demotage setzen

                ObjectHandler.GlobaleVariablen.online_DaysLeft = 9999

                'isRegistriert
                ObjectHandler.GlobaleVariablen.online_isRegistered = True

                ObjectHandler.MainForm.Text = "GALRIVIK"

                If (CInt(tempString(2)) >= CInt(tempString(1))) Then
                    'Zu viele Benutzer angemeldet 
                    objutil.showMessageOK("Über Ihre Registrierungsdaten sind zu viele Benutzer angemeldet. " &
                                          "GALRIVIK wird nun beendet.", "Fehler")
                    Return False
                Else
                    Me.doSessionLogin(regdata, objutil)
                    Return True
                End If
            End If

        Catch ex As Exception
            If Debugger.IsAttached Then
                MsgBox("Fehler bei der Authentifizierung. - " & ex.Message)
            End If
            ObjectHandler.GlobaleVariablen.online_isKOEMODE = False
            ObjectHandler.GlobaleVariablen.online_NumberOfPlaces = 99
            ObjectHandler.GlobaleVariablen.online_DaysLeft = 1
            ObjectHandler.GlobaleVariablen.online_isRegistered = True
            Return True
        End Try

    End Function

    Public Sub doSessionLogin(ByVal regdata As clsRegData, _
        ByVal objutil As clsUtils)

        If (regdata Is Nothing) Then
            objutil.showMessageOK("Bei der Anmeldung ist ein Fehler aufgetreten.", "Anmeldefehler")
            Exit Sub
        End If

        Dim cWebClient As Net.WebClient = New Net.WebClient()

        Try
            'Login Loggen
            objutil.downloadContentHTTP("http://www.vendor.example/galrivik/registryMechanism/sessionLogIn.php" & _
                                "?pass=SERVICE_PASSWORD" & _
                                "&email=" & regdata.EMail_Adresse & _
                                "&pc_name=" & System.Environment.MachineName.ToString(), _
                                Encoding.UTF7, 2000)
        Catch ex As Exception

        End Try

    End Sub

    Public Sub doSessionLogout(ByVal regdata As clsRegData, _
        ByVal objutil As clsUtils)

        If (regdata Is Nothing) Then
            objutil.showMessageOK("Bei der Abmeldung von GALRIVIK ist ein Fehler aufgetreten. Bitte Informieren Sie den Nordsoft Support.", "Anmeldefehler")
            Exit Sub
        End If

        Dim cWebClient As Net.WebClient = New Net.WebClient()
        Dim strResult As String

        Try
            'Logout Loggen
            strResult = objutil.downloadContentHTTP("http://www.vendor.example/galrivik/registryMechanism/sessionLogOff.php" & _
                                "?pass=SERVICE_PASSWORD" & _
                                "&email=" & regdata.EMail_Adresse & _
                                "&pc_name=" & System.Environment.MachineName.ToString(), _
                                Encoding.UTF7, 2000)

            If strResult = "0" Then
                objutil.showMessageOK("Bei der Abmeldung von GALRIVIK ist ein Fehler aufgetreten. Bitte informieren Sie den Nordsoft Support.", "Abmeldefehler")
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Überprüft on der Client gegenüber dem hoster online authentifiziert sein muss
    ''' Wenn ja wird die letzte ClientID abgerufen und geprüft, ob der Nutzer auch momm. davon benutzt wird
    ''' </summary>
    ''' <remarks></remarks>
    Sub checkDemoV2()

        Dim localRegPath As String
        Dim strResult As String
        Dim cWebClient As Net.WebClient
        Dim tempRegData As clsRegData = New clsRegData
        Dim objutil As clsUtils
        Dim objXML As clsXML

        'Lokalen pfad angeben
        localRegPath = Application.StartupPath & "\regData.xml"

        'Online prüfen
        cWebClient = New Net.WebClient
        strResult = ""
        objutil = New clsUtils
        objXML = New clsXML

        If File.Exists(localRegPath) Then
            'Regdata laden
            tempRegData = CType(objXML.XMLDeserialize(localRegPath, tempRegData.GetType), clsRegData)

            If (Not tempRegData Is Nothing) Then

                ObjectHandler.GlobaleVariablen.RegDataOnline = tempRegData

                strResult = objutil.downloadContentHTTP("http://www.vendor.example/galrivik/registryMechanism/authentification.php" & _
                                                    "?pass=SERVICE_PASSWORD" & _
                                                    "&email=" & tempRegData.EMail_Adresse & _
                                                    "&firmenname=" & tempRegData.Firmenname & _
                                                    "&koenemann=" & IIf(ObjectHandler.GlobaleVariablen.isKoenemannModus(), "1", "0") & _
                                                    "&telefonnummer=" & tempRegData.Telefonnummer & _
                                                    "&istVollversion=" & IIf(ObjectHandler.GlobaleVariablen.isRegistred(), "1", "0") & _
                                                    "&pc_name=" & System.Environment.MachineName.ToString(), _
                                                    Encoding.UTF7, 10000)

                If (strResult = "") Then
                    LogDB.LogEintrag(LOGMODUL.BIBLIO, "Registrierungsinformtationen konnten nicht abgerufen werden. Internetverbindung aktiv?")
                    Exit Sub
                Else
                    strResult = strResult.Trim
                    Dim arrString As String() = Nothing
                    arrString = strResult.Split(";"c)
                    If (Not interpretReturnValue(arrString, tempRegData)) Then
                        End
                    End If

                    Dim strModules As String
                    strModules = objutil.downloadContentHTTP("http://www.vendor.example/galrivik/modules/getRegisteredModules.php?CustomerID=" & ObjectHandler.GlobaleVariablen.Online_KundenID & "&pass=SERVICE_PASSWORD", Encoding.UTF7, 10000)
                    checkRegisteredModules(strModules)
                End If

            End If
        Else
            If RegisterOnline(localRegPath, objutil) Then
                objutil.showMessageOK("Version wurde erfolgreich registriert", "OK")
            Else
                objutil.showMessageOK("Fehler bei der Registrierung", "OK")
                End
            End If
        End If

    End Sub

    Sub checkRegisteredModules(strModules As String)
        ObjectHandler.GlobaleVariablen.Extensions.resetModules()
        Dim arrMods() As String = Split(strModules, "|")
        For i = 0 To arrMods.Count - 1
            Try
                If (Not arrMods(i) = "") Then
                    Dim arrCurrentMod() As String = arrMods(i).Split(";"c)
                    Dim extension_id As String = arrCurrentMod(0)
                    Dim extension_name As String = arrCurrentMod(1)
                    Dim extensions_demoStatus As AppStatus = CType(CInt(arrCurrentMod(2)), AppStatus)
                    Dim extension_days As Integer = CInt(arrCurrentMod(3))

                    Select Case extension_id
                        Case SuchArt.const_module_Kundenverwaltung
                            ObjectHandler.GlobaleVariablen.Extensions.Kundenverwaltung_Status = extensions_demoStatus
                    End Select

                    If (extensions_demoStatus = AppStatus.demo) AndAlso (extension_days <= 0) Then
                        ObjectHandler.GlobaleVariablen.Extensions.Kundenverwaltung_Status = AppStatus.Inaktiv
                    End If

                    Select Case extension_days
                        Case 1, 2, 3, 5, 10
                            Dim clsutil As New clsUtils
                            clsutil.showPushInfo("Achtung: Ihre Demoversion der Erweiterung " & extension_name & " läuft in " & extension_days.ToString & " Tagen aus.", 60)
                            clsutil = Nothing

                    End Select
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Function RegisterOnline(pathRegdata As String, objutil As clsUtils) As Boolean
        Dim objXML As New clsXML
        Dim RegData As New clsRegData

        Dim FE_OnlineRegistrierung As New OnlineRegistrierung
        FE_OnlineRegistrierung.Path = pathRegdata
        objutil.setlocation(FE_OnlineRegistrierung, ObjectHandler.MainForm)
        FE_OnlineRegistrierung.ShowDialog()
        Dim arrString As String() = Nothing
        arrString = FE_OnlineRegistrierung.Result.Split(";"c)
        ObjectHandler.GlobaleVariablen.RegDataOnline = FE_OnlineRegistrierung.RegData
        If (Not interpretReturnValue(arrString, FE_OnlineRegistrierung.RegData)) Then
            Return False
        End If
        Return True
    End Function

End Class
