' Backs a WPF settings view for FTP transfer and ordering-interface credentials. Public properties
' hold host, login, password, remote and local paths and the phone/OLA API credentials, and every
' setter reports changes through SetAndNotify. Lazily created ICommand properties route button
' clicks, with the command parameter naming the supplier, into private routines that test
' connections, fill in preset values, or migrate the KOE setup to a fixed SFTP host. The
' connection tests build their clients from the current property values, so the fields must be
' filled before a test runs. KoeAufNeuenFtpUmstellen runs checks and prompts first, persists
' feature switches through VorgabeBool only once all of them pass, and then rewrites Hostname and
' the server paths.
Imports LibrasFTPDLL
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports Belletra.ApiConnector
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Belletra.Basis.tblVorgabewerteBestellExportTableAdapters
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF

Public Class FTP_AnabelViewModel
    Inherits ViewModelNotifyPropertyChanged
#Region "ICOMMADNS"


#Region "TestZugangsdaten"
    ''' <summary>
    ''' Cached command instance, created on the first read of CmdFtpTest so that repeated binding
    ''' reads return the same object.
    ''' </summary>
    Private _CmdFtpTest As UiDelegateCommand
    Public ReadOnly Property CmdFtpTest As ICommand
        Get
            If _CmdFtpTest Is Nothing Then
                ' The command parameter `a` is passed through unchanged and only labels the
                ' success or failure message in TestZugangsdaten.
                _CmdFtpTest = New UiDelegateCommand(Sub(a) TestZugangsdaten(a))
            End If
            Return _CmdFtpTest
        End Get
    End Property

    Private _CmdBratavanPhoneTest As UiDelegateCommand
    Public ReadOnly Property CmdBratavanPhoneTest As ICommand
        Get
            If _CmdBratavanPhoneTest Is Nothing Then
                ' Passes True so the outcome is reported in a message box. The command ignores the
                ' Boolean result.
                _CmdBratavanPhoneTest = New UiDelegateCommand(Sub() TestBratavanPhone(True))
            End If
            Return _CmdBratavanPhoneTest
        End Get
    End Property

    ''' <summary>
    ''' Copies the four edited phone credentials into GlobalVar before creating BratavanPhoneCall.
    ''' The constructor takes no arguments, so GlobalVar is the only channel shown here through
    ''' which the edited values reach the test. The copy stays in GlobalVar even if the settings are
    ''' later discarded. Callers that need the outcome pass False, as KoeAufNeuenFtpUmstellen does.
    ''' </summary>
    Private Function TestBratavanPhone(ByVal mitHinweis As Boolean) As Boolean
        GlobalVar.Bratavan_Phone_Benutzer = Bratavan_Phone_Benutzer
        GlobalVar.Bratavan_Phone_Password = Bratavan_Phone_Password
        GlobalVar.Bratavan_Phone_VKN = Bratavan_Phone_VKN
        GlobalVar.Bratavan_Phone_VknBratavan = Bratavan_Phone_VknBratavan

        Dim tmpPhone As New BratavanPhoneApi.BratavanPhoneCall
        ' Silent mode: the test result is returned directly, with no dialog shown.
        If Not mitHinweis Then
            Return tmpPhone.TestZugangsdaten()
        End If
        If tmpPhone.TestZugangsdaten() Then
            EvrovanWpfMsgBox.ShowSimple("Verbindungstest über Bratavan Phone erfolgreich abgeschlossen", "", "OK")
        Else
            EvrovanWpfMsgBox.ShowSimple("Verbindungstest über Bratavan Phone fehlgeschlagen", "", "OK")
        End If
        Return False
    End Function

    Private _CmdUmbreitZentrallagerOlaTest As UiDelegateCommand
    Public ReadOnly Property CmdUmbreitZentrallagerOlaTest As ICommand
        Get
            If _CmdUmbreitZentrallagerOlaTest Is Nothing Then
                ' Forwards the command parameter just like CmdFtpTest does.
                _CmdUmbreitZentrallagerOlaTest = New UiDelegateCommand(Sub(a) TestZentrallagerOLA(a))
            End If
            Return _CmdUmbreitZentrallagerOlaTest
        End Get
    End Property
#End Region

#Region "Neuer FTP"
    Private _CmdKoeAufNeuenFTPUmstellen As UiDelegateCommand
    Public ReadOnly Property CmdKoeAufNeuenFTPUmstellen As ICommand
        Get
            If _CmdKoeAufNeuenFTPUmstellen Is Nothing Then
                ' Takes no command parameter, because the migration always targets the same fixed
                ' host.
                _CmdKoeAufNeuenFTPUmstellen = New UiDelegateCommand(Sub() KoeAufNeuenFtpUmstellen())
            End If
            Return _CmdKoeAufNeuenFTPUmstellen
        End Get
    End Property

#End Region


#Region "Standardwerte wiederherstellen"
    Private _CmdStandardwerteSetzen As UiDelegateCommand
    Public ReadOnly Property CmdStandardwerteSetzen As ICommand
        Get
            ' Returning Nothing leaves the bound control without a command in the designer
            ' preview. At runtime the lazy creation below runs instead.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                'This code will be executed in Blend or the VS designer
                Return Nothing
            End If

            If _CmdStandardwerteSetzen Is Nothing Then
                ' The parameter selects which preset block StandardwerteWiederherstellen applies,
                ' so it must match one of its Case labels exactly.
                _CmdStandardwerteSetzen = New UiDelegateCommand(Sub(a) StandardwerteWiederherstellen(a))
            End If
            Return _CmdStandardwerteSetzen
        End Get
    End Property
#End Region
#End Region

#Region "Check für des enablen des Konfig-Buttons für die Ola-Test"
    ''' <summary>
    ''' True only when Hostname, Passwort and Loginname are all non-empty according to
    ''' UtilString.IsStringLeer. The checks run in that order, and the first empty field returns
    ''' False. TestZugangsdaten uses this as its guard.
    ''' </summary>
    Public ReadOnly Property FtpStammdatenEingetragen As Boolean
        Get
            If UtilString.IsStringLeer(Hostname) Then
                Return False
            ElseIf UtilString.IsStringLeer(Passwort) Then
                Return False
            ElseIf UtilString.IsStringLeer(Loginname) Then
                Return False
            End If
            Return True
        End Get

    End Property

    ''' <summary>
    ''' Exact, case-sensitive comparison against the same literal that KoeAufNeuenFtpUmstellen
    ''' writes into Hostname. Any other spelling of the host, such as different casing or a trailing
    ''' slash, yields False. The Hostname setter raises the change notification for this property.
    ''' </summary>
    Public ReadOnly Property KoeNeuerFtpAktiv As Boolean
        Get
            If Hostname = "sftp://ftp-comm.koenemann-bs.de" Then
                Return True
            End If
            Return False
        End Get
    End Property

#End Region

#Region "TestZugangsdaten"
    ''' <summary>
    ''' Stops with a message when FtpStammdatenEingetragen is False. Otherwise it configures a new
    ''' LibrasFTPDLL client with host, user and password and reports the result of
    ''' simpleConnectionTest. The parameter only fills the supplier name into the message.
    ''' </summary>
    Private Sub TestZugangsdaten(ByVal parameter As String)
        If Not FtpStammdatenEingetragen Then
            EvrovanWpfMsgBox.ShowSimple("Es wurden nicht alle notwendigen FTP Stammdaten eingetragen." & vbNewLine & "Verbindungstest wird abgebrochen.", "", "OK")
            Return
        End If

        Dim tmpFTP As New LibrasFTPDLL.LibrasFTPDLL
        ' Reads the backing field directly, which holds the same value that the Hostname getter
        ' returns.
        tmpFTP.SetHostname(_Hostname)
        tmpFTP.setUserName(Loginname)
        tmpFTP.SetPassword(Passwort)
        If tmpFTP.simpleConnectionTest() Then
            EvrovanWpfMsgBox.ShowSimple($"Verbindungstest bei {parameter} erfolgreich abgeschlossen", "", "OK")
        Else
            EvrovanWpfMsgBox.ShowSimple($"Verbindungstest bei {parameter} fehlgeschlagen", "", "OK")

        End If

    End Sub

    ''' <summary>
    ''' Returns without any message when user, VKN or password is blank. A click with incomplete
    ''' data therefore shows nothing at all.
    ''' </summary>
    Private Sub TestZentrallagerOLA(ByVal parameter As String)
        If UtilString.IsStringLeer(Umbreit_OLA_Benutzer) Then
            Exit Sub
        ElseIf UtilString.IsStringLeer(Umbreit_OLA_VKN) Then
            Exit Sub
        ElseIf UtilString.IsStringLeer(Umbreit_OLA_Passwort) Then
            Exit Sub
        End If

        ' The Using block disposes the API object after the single test call. The arguments are
        ' passed in the order user, password, VKN.
        Using tmpLiBraS As New LiBraSBiblio.clsUmbreitAPI
            If tmpLiBraS.TestZentrallagerOlaZugangsdaten(Umbreit_OLA_Benutzer, Umbreit_OLA_Passwort, Umbreit_OLA_VKN) Then
                EvrovanWpfMsgBox.ShowSimple("Die Zugangsdaten für die OLA erfolgreich getestet.", "", "OK")
            Else
                EvrovanWpfMsgBox.ShowSimple("Die Zugangsdaten für die OLA sind fehlerhaft", "", "OK")
            End If
        End Using
    End Sub

#End Region


#Region "Neuer Ftp"
    ''' <summary>
    ''' Reads the three feature switches first and records the user's consent in the *_auf_1 and
    ''' *_on_1 flags. Nothing is written to VorgabeBool until every check and prompt has passed, so
    ''' an abort at any earlier point leaves the stored switches unchanged. The phone credential
    ''' properties edited further down are an exception: they keep their new values even after an
    ''' abort.
    ''' </summary>
    Private Sub KoeAufNeuenFtpUmstellen()
        Dim chkBestellbuchV2 As Boolean = VorgabeBool.GetVorgabewert("DotNetAktiv_Bestellbuch", False)
        Dim chkBestellbuchV2_auf_1 As Boolean = False

        Dim chkELSImportV2 As Boolean = VorgabeBool.GetVorgabewert("DotNetAktiv_ELSVerarbeitung", False)
        Dim chkELSImportV2_auf_1 As Boolean = False

        Dim PhoneAPI_Aktiv As Boolean = VorgabeBool.GetVorgabewert("Bratavan_SofortbestellungAPI_Aktiv", False)
        Dim PhoneAPI_on_1 As Boolean = False

        Dim daBestellprofile As New VorgabewerteBestellExportTableAdapter
        ' FirstOrDefault yields Nothing when no profile has target format KOE. The Nothing check
        ' is made only later, after the prompts; when several profiles exist, only the first one
        ' is used.
        Dim drBestellprofile = daBestellprofile.GetDataByZielFormat("KOE").FirstOrDefault

        ' Tests the new fixed host with the current Loginname and Passwort before anything is
        ' changed. A failed test therefore aborts with all settings still intact.
        Dim tmpFTP As New LibrasFTPDLL.LibrasFTPDLL
        tmpFTP.SetHostname("sftp://ftp-comm.koenemann-bs.de")
        tmpFTP.setUserName(Loginname)
        tmpFTP.SetPassword(Passwort)

        If Not tmpFTP.simpleConnectionTest() Then
            EvrovanWpfMsgBox.ShowSimple("Der Zugang zum neuen FTP Server hat nicht funktioniert. Umstellung wird abgebrochen.", "Fehler", "OK")
            Exit Sub
        End If


        If Not chkBestellbuchV2 = True Then
            ' The code treats EvrovanNo as the go-ahead and any other result as cancel. This
            ' dialog appears only when the Bestellbuch switch is off; if it is already on, nothing
            ' is asked.
            If EvrovanWpfMsgBox.ShowSimple($"Der neue FTP Server funktioniert nur mit dem neuen Bestellbuch.{vbNewLine}Neues Bestellbuch jetzt aktivieren?", "Bestellbuch V2 aktivieren", "Umstellung abbrechen", "Jetzt aktivieren") = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                chkBestellbuchV2_auf_1 = True
            Else
                Exit Sub
            End If
        End If

        If Not chkELSImportV2 = True Then
            ' Same pattern for the ELS switch. The user can accept the first prompt and still
            ' cancel here, and in that case neither switch is stored.
            If EvrovanWpfMsgBox.ShowSimple($"Das neue Bestellbuch funktioniert nur mit der neuen ELS Verarbeitung.{vbNewLine}Neue ELS Verarbeitung aktivieren?", "ELS V2 aktivieren", "Umstellung abbrechen", "Jetzt aktivieren") = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                chkELSImportV2_auf_1 = True
            Else
                Exit Sub
            End If
        End If

        ' Comes after the prompts, so the user may have agreed to activations and still end here
        ' with nothing saved.
        If drBestellprofile Is Nothing Then
            EvrovanWpfMsgBox.ShowSimple("Kein Könemann Bestellprofil gefunden. Umstellung wird abgebrochen. Bitte ExampleSoft Informieren!", "Fehler", "OK")
            Exit Sub
        End If


        ' A VN_Eigen equal to this fixed literal aborts the migration. A value that merely differs
        ' from Loginname only shows a warning, and the migration continues.
        Dim strVKN As String = drBestellprofile.VN_Eigen
        If strVKN = "99999" Then
            EvrovanWpfMsgBox.ShowSimple("Die Verkehrsnummer im Könemann Bestellprofil ist nicht hinterlegt. Umstellung wird abgebrochen!", "Fehler", "OK")
            Exit Sub
        ElseIf strVKN <> Loginname Then
            EvrovanWpfMsgBox.ShowSimple($"Hinweis: Die Verkehrsnummer im Könemann Bestellprofil {strVKN} weicht vom FTP Benutzer {Loginname} ab. Eventuelle Korrektur notwendig!", "", "OK")
        End If


        ' Fills only blank phone credentials, using the FTP login and password, and keeps existing
        ' entries. For example, an empty Bratavan_Phone_Benutzer with Loginname "12345" becomes
        ' "12345". Bratavan_Phone_VknBratavan is always forced to the fixed literal.
        If String.IsNullOrWhiteSpace(Bratavan_Phone_Benutzer) Then
            Bratavan_Phone_Benutzer = Loginname
        End If
        If String.IsNullOrWhiteSpace(Bratavan_Phone_VKN) Then
            Bratavan_Phone_VKN = Loginname
        End If
        If String.IsNullOrWhiteSpace(Bratavan_Phone_Password) Then
            Bratavan_Phone_Password = Passwort
        End If
        If Bratavan_Phone_VknBratavan <> "13993" Then
            Bratavan_Phone_VknBratavan = "13993"
        End If

        ' Only when the phone API switch is off is the user asked, and after consent
        ' TestBratavanPhone(False) checks the credentials filled in above. If the switch is
        ' already on, no phone test runs at all.
        If Not PhoneAPI_Aktiv = True Then
            If EvrovanWpfMsgBox.ShowSimple($"Der neue FTP Server kann nur noch ELS Abruf aber keine Bestellung.{vbNewLine}Neue Bestell-Schnittstelle aktivieren?", "Phone API aktivieren", "Umstellung abbrechen", "Jetzt aktivieren") = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                If Not TestBratavanPhone(False) Then
                    EvrovanWpfMsgBox.ShowSimple("Der Phone-Zugang für Könemann funktioniert leider nicht. Umstellung wird abgebrochen", "Fehler", "OK")
                    Exit Sub
                Else
                    PhoneAPI_on_1 = True
                End If
            Else
                Exit Sub
            End If
        End If


        ' Each switch is written only if it was off and the user agreed to activate it.
        If chkBestellbuchV2_auf_1 Then
            VorgabeBool.SaveVorgabewert("DotNetAktiv_Bestellbuch", True)
        End If

        If chkELSImportV2_auf_1 Then
            VorgabeBool.SaveVorgabewert("DotNetAktiv_ELSVerarbeitung", True)
        End If

        If PhoneAPI_on_1 Then
            VorgabeBool.SaveVorgabewert("Bratavan_SofortbestellungAPI_Aktiv", True)
        End If

        ' Setting Hostname also notifies KoeNeuerFtpAktiv. ServerELS is rebuilt from Loginname, so
        ' "12345" gives "/ELS/12345/BWA".
        Hostname = "sftp://ftp-comm.koenemann-bs.de"
        ServerELS = "/ELS/" & Loginname & "/BWA"
        ' ServerASR is rewritten only when it is non-blank and not "kein Abruf". A blank value and
        ' the "kein Abruf" setting are both kept as they are.
        If Not String.IsNullOrWhiteSpace(ServerASR) Then
            If Not ServerASR = "kein Abruf" Then
                ServerASR = "/ASR/" & Loginname & "/BWA"
            End If
        End If

        EvrovanWpfMsgBox.ShowSimple($"Der neue Bestellserver von Könemann wurde erfolgreich aktiviert.{vbNewLine}Alle Zugangsdaten wurden getestet und funktionieren.", "PERFEKT", "OK")

        ' The automatic report is sent only when no debugger is attached and
        ' GlobalVar.isEntwicklerPC is False.
        If Not Debugger.IsAttached AndAlso GlobalVar.isEntwicklerPC = False Then
            Dim tmpTicket As New GALRIVIK.clsSupportTicket
            tmpTicket.BugZilla_Send(1, GlobalVar.LiBraSRegistierung.Nummer, 4, "AUTOTICKET - Könemann wurde auf SFTP und PhoneAPI umgestellt.")
        End If

    End Sub
#End Region


#Region "Standardwerte wiederherstellen"
    ''' <summary>
    ''' Applies presets only after the user confirms with EvrovanYes. The parameter selects the Case
    ''' block, and a value that matches no label changes nothing. Most blocks put a placeholder into
    ''' Loginname only when it is empty, so an existing login survives.
    ''' </summary>
    Private Sub StandardwerteWiederherstellen(ByVal parameter As String)
        If EvrovanMsgBox.Show("Sind Sie sicher, dass die Standardwerte gesetzt werden sollen? Die bisherige Konfiguration wird dadurch eventuell überschrieben und ist nicht wiederherstellbar.", EvrovanMsgBoxStyle.ButtonYesNo, "Standardwerte wiederherstellen", "Abbrechen", "ProgEinstellungen", "VLBTIXView", "Standardwerte setzen") = EvrovanMsgBoxResult.EvrovanYes Then
            Select Case parameter
                Case "Anabel"
                    Hostname = "transfer03.anabel.de"
                    Dim strVKN As String
                    ' Placeholder when empty, then a "V" prefix is added when missing. The Left
                    ' check is case-sensitive, so "12345" becomes "V12345" but "v123" becomes
                    ' "Vv123". Both paths are built from the prefixed value.
                    If Loginname = "" Then strVKN = "?????" Else strVKN = Loginname
                    If Left(strVKN, 1) <> "V" Then strVKN = "V" & strVKN
                    Loginname = strVKN
                    PfadIn = "Order/" & strVKN & "/BWA"
                    PfadOut = "ELS/" & strVKN & "/BWA"
                    LokalerPfad = "C:\TEMP"
                Case "Könemann"
                    If Loginname = "" Then Loginname = "?????"
                    ' This block leaves Hostname unchanged. The ELS path format depends on whether
                    ' Hostname already equals the SFTP literal, so running the defaults after the
                    ' migration keeps the "/ELS/…/BWA" form.
                    If Hostname = "sftp://ftp-comm.koenemann-bs.de" Then
                        ServerELS = "/ELS/" & Loginname & "/BWA"
                    Else
                        ServerELS = "orders/" & Loginname & "/els"
                    End If

                    PfadIn = "orders/" & Loginname & "/in"
                    PfadOut = "orders/" & Loginname & "/out"
                    ' Fixed local directories assigned directly. Unlike LokalerPfad, these setters
                    ' do not create the folders.
                    Sendeverzeichnis = "C:\LiBraS\KOEFTP\SENDEN"
                    Empfangsverzeichnis = "C:\LiBraS\KOEFTP\EMPFANGEN"
                    ELSVerzeichnis = "C:\LiBraS\KOEFTP\ELS"
                    KOEFTP_Stammpfad = "C:\LiBraS\KOEFTP\"
                Case "Umbreit"
                    Hostname = "217.5.228.130"
                    Dim strVKN As String
                    ' strVKN only seeds Umbreit_OLA_Benutzer here. Loginname itself stays
                    ' unchanged, even when it is empty.
                    If Loginname = "" Then strVKN = "?????" Else strVKN = Loginname
                    DFÜ_Netzwerk = ""
                    PfadIn = "in"
                    PfadOut = "out"
                    ' In VB a Nothing string compares equal to "", so both unset and empty OLA
                    ' fields are filled, while fields that are already set are kept.
                    If Umbreit_OLA_Benutzer = "" Then Umbreit_OLA_Benutzer = strVKN
                    If Umbreit_OLA_Passwort = "" Then Umbreit_OLA_Passwort = Passwort
                    If Umbreit_OLA_VKN = "" Then
                        Dim daVK As New VorgabewerteBestellExportTableAdapter
                        ' Takes VN_Eigen from the first bookkeeping profile with target format
                        ' "Umbreit". If no such profile exists, the VKN stays empty.
                        Dim drVK = daVK.GetDataByZielFormat("Umbreit").FirstOrDefault
                        If Not drVK Is Nothing Then
                            Umbreit_OLA_VKN = drVK.VN_Eigen
                        End If
                    End If
                ' This block and the "Edelweiss" block set identical host and server paths. Only
                ' "Edelweiss" also sets LokalerPfad.
                Case "BAGIBU"
                    Hostname = "ftp.ibu-services.net"
                    If Loginname = "" Then Loginname = "v?????"
                    DFÜ_Netzwerk = ""
                    PfadIn = "/IBU/in"
                    PfadOut = "/IBU/out"
                Case "VLBTIX"
                    ' Loginname, PfadIn and DFÜ_Netzwerk are left as they were.
                    Hostname = "sftp://ftp.vlbtix.de"
                    PfadOut = "/Bestellungen"
                    LokalerPfad = "C:\TEMP\VLBTIX"
                Case "Edelweiss"
                    If Loginname = "" Then Loginname = "v?????"
                    Hostname = "ftp.ibu-services.net"
                    DFÜ_Netzwerk = ""
                    PfadIn = "/IBU/in"
                    PfadOut = "/IBU/out"
                    LokalerPfad = "C:\TEMP"
                Case "Filialmodul"
                    Hostname = "ftp.examplesoft.example"
                    If Loginname = "" Then Loginname = "ftp????"
                    DFÜ_Netzwerk = ""
                    PfadIn = "/IN"
                    PfadOut = "/OUT"
                    PfadBestand = "/BESTAND"
                    LokalerPfad = "C:\TEMP"
                Case "HofmanZeiher"
                    Hostname = "ftp.ip-one.de"
                    If Loginname = "" Then Loginname = "?????"
                    PfadIn = "in"
                    PfadOut = "out"
                    LokalerPfad = "C:\TEMP"
                ' Two labels share this block. The paths are built after the placeholder, so an
                ' empty login gives "/~00?????/in".
                Case "KNV", "Zeitfracht"
                    Hostname = "ftp.zeitfracht.de"
                    If Loginname = "" Then Loginname = "00?????"
                    DFÜ_Netzwerk = ""
                    PfadIn = "/~" & Loginname & "/in"
                    PfadOut = "/~" & Loginname & "/out"
                    LokalerPfad = "C:\TEMP"
                ' PfadOut is left unchanged in this block, and ServerWLS is cleared.
                Case "Bratavan"
                    Hostname = "ftp5.librinet.de"
                    If Loginname = "" Then Loginname = "V?????"
                    PfadIn = "Order/" & Loginname & "/BWA"
                    ServerERM = "ERM/" & Loginname & "/BWA"
                    ServerELS = "ELS/" & Loginname & "/BWA"
                    LokalerPfad = "C:\TEMP"
                    ServerWLS = ""
            End Select

        End If
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Assigns and notifies only when the value actually differs. It also notifies
    ''' KoeNeuerFtpAktiv, because that property is derived from Hostname.
    ''' </summary>
    Public Property Hostname As String
        Get
            Return _Hostname
        End Get
        Set(value As String)
            If Not Equals(_Hostname, value) Then
                SetAndNotify(_Hostname, value, Function() Me.Hostname)
                Notify(Function() Me.KoeNeuerFtpAktiv)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field, read directly by TestZugangsdaten.
    ''' </summary>
    Private _Hostname As String

    Public Property Loginname As String
        Get
            Return _Loginname
        End Get
        Set(value As String)
            If Not Equals(_Loginname, value) Then
                SetAndNotify(_Loginname, value, Function() Me.Loginname)
            End If
        End Set
    End Property
    Private _Loginname As String

    Public Property Passwort As String
        Get
            Return _Passwort
        End Get
        Set(value As String)
            If Not Equals(_Passwort, value) Then
                SetAndNotify(_Passwort, value, Function() Me.Passwort)
            End If
        End Set
    End Property
    Private _Passwort As String

    Public Property PfadIn As String
        Get
            Return _PfadIn
        End Get
        Set(value As String)
            If Not Equals(_PfadIn, value) Then
                SetAndNotify(_PfadIn, value, Function() Me.PfadIn)
            End If
        End Set
    End Property
    Private _PfadIn As String

    Public Property PfadOut As String
        Get
            Return _PfadOut
        End Get
        Set(value As String)
            If Not Equals(_PfadOut, value) Then
                SetAndNotify(_PfadOut, value, Function() Me.PfadOut)
            End If
        End Set
    End Property
    Private _PfadOut As String


    Public Property PfadBestand As String
        Get
            Return _PfadBestand
        End Get
        Set(value As String)
            If Not Equals(_PfadBestand, value) Then
                SetAndNotify(_PfadBestand, value, Function() Me.PfadBestand)
            End If
        End Set
    End Property
    Private _PfadBestand As String

    ''' <summary>
    ''' For a non-blank value that names a missing directory, the setter tries to create it before
    ''' storing. A failed creation is ignored, and the path is stored anyway.
    ''' </summary>
    Public Property LokalerPfad As String
        Get
            Return _LokalerPfad
        End Get
        Set(value As String)
            If value.Trim <> String.Empty Then
                If Not IO.Directory.Exists(value) Then
                    Try
                        IO.Directory.CreateDirectory(value)
                    Catch ex As Exception

                    End Try
                End If
            End If

            If Not Equals(_LokalerPfad, value) Then
                SetAndNotify(_LokalerPfad, value, Function() Me.LokalerPfad)
            End If
        End Set
    End Property
    Private _LokalerPfad As String

    Public Property DFÜ_Netzwerk As String
        Get
            Return _DFÜ_Netzwerk
        End Get
        Set(value As String)
            If Not Equals(_DFÜ_Netzwerk, value) Then
                SetAndNotify(_DFÜ_Netzwerk, value, Function() Me.DFÜ_Netzwerk)
            End If
        End Set
    End Property
    Private _DFÜ_Netzwerk As String

    Public Property Umbreit_OLA_Benutzer As String
        Get
            Return _Umbreit_OLA_Benutzer
        End Get
        Set(value As String)
            If Not Equals(_Umbreit_OLA_Benutzer, value) Then
                SetAndNotify(_Umbreit_OLA_Benutzer, value, Function() Me.Umbreit_OLA_Benutzer)
            End If
        End Set
    End Property
    Private _Umbreit_OLA_Benutzer As String

    Public Property Umbreit_OLA_VKN As String
        Get
            Return _Umbreit_OLA_VKN
        End Get
        Set(value As String)
            If Not Equals(_Umbreit_OLA_VKN, value) Then
                SetAndNotify(_Umbreit_OLA_VKN, value, Function() Me.Umbreit_OLA_VKN)
            End If
        End Set
    End Property
    Private _Umbreit_OLA_VKN As String


    Public Property Umbreit_OLA_Passwort As String
        Get
            Return _Umbreit_OLA_Passwort
        End Get
        Set(value As String)
            If Not Equals(_Umbreit_OLA_Passwort, value) Then
                SetAndNotify(_Umbreit_OLA_Passwort, value, Function() Me.Umbreit_OLA_Passwort)
            End If
        End Set
    End Property
    Private _Umbreit_OLA_Passwort As String

    Public Property BestsellerListenHarenFTPPasswort As String
        Get
            Return _BestsellerListenHarenFTPPasswort
        End Get
        Set(value As String)
            If Not Equals(_BestsellerListenHarenFTPPasswort, value) Then
                SetAndNotify(_BestsellerListenHarenFTPPasswort, value, Function() Me.BestsellerListenHarenFTPPasswort)
            End If
        End Set
    End Property
    Private _BestsellerListenHarenFTPPasswort As String

    Public Property ServerERM As String
        Get
            Return _ServerERM
        End Get
        Set(value As String)
            If Not Equals(_ServerERM, value) Then
                SetAndNotify(_ServerERM, value, Function() Me.ServerERM)
            End If
        End Set
    End Property
    Private _ServerERM As String

    Public Property ServerELS As String
        Get
            Return _ServerELS
        End Get
        Set(value As String)
            If Not Equals(_ServerELS, value) Then
                SetAndNotify(_ServerELS, value, Function() Me.ServerELS)
            End If
        End Set
    End Property
    Private _ServerELS As String

    Public Property ServerWLS As String
        Get
            Return _ServerWLS
        End Get
        Set(value As String)
            If Not Equals(_ServerWLS, value) Then
                SetAndNotify(_ServerWLS, value, Function() Me.ServerWLS)
            End If
        End Set
    End Property
    Private _ServerWLS As String

    Public Property ServerASR As String
        Get
            Return _ServerASR
        End Get
        Set(value As String)
            If Not Equals(_ServerASR, value) Then
                SetAndNotify(_ServerASR, value, Function() Me.ServerASR)
            End If
        End Set
    End Property
    Private _ServerASR As String

    Public Property Sendeverzeichnis As String
        Get
            Return _Sendeverzeichnis
        End Get
        Set(value As String)
            If Not Equals(_Sendeverzeichnis, value) Then
                SetAndNotify(_Sendeverzeichnis, value, Function() Me.Sendeverzeichnis)
            End If
        End Set
    End Property
    Private _Sendeverzeichnis As String

    Public Property Empfangsverzeichnis As String
        Get
            Return _Empfangsverzeichnis
        End Get
        Set(value As String)
            If Not Equals(_Empfangsverzeichnis, value) Then
                SetAndNotify(_Empfangsverzeichnis, value, Function() Me.Empfangsverzeichnis)
            End If
        End Set
    End Property
    Private _Empfangsverzeichnis As String

    Public Property ELSVerzeichnis As String
        Get
            Return _ELSVerzeichnis
        End Get
        Set(value As String)
            If Not Equals(_ELSVerzeichnis, value) Then
                SetAndNotify(_ELSVerzeichnis, value, Function() Me.ELSVerzeichnis)
            End If
        End Set
    End Property
    Private _ELSVerzeichnis As String

    Public Property KOEFTP_Stammpfad As String
        Get
            Return _KOEFTP_Stammpfad
        End Get
        Set(value As String)
            If Not Equals(_KOEFTP_Stammpfad, value) Then
                SetAndNotify(_KOEFTP_Stammpfad, value, Function() Me.KOEFTP_Stammpfad)
            End If
        End Set
    End Property
    Private _KOEFTP_Stammpfad As String

    Public Property DownloadVKN As String
        Get
            Return _DownloadVKN
        End Get
        Set(value As String)
            If Not Equals(_DownloadVKN, value) Then
                SetAndNotify(_DownloadVKN, value, Function() Me.DownloadVKN)
            End If
        End Set
    End Property

    Private _DownloadVKN As String

    ''' <summary>
    ''' Switches the two Visibility properties so that exactly one of the password box and the
    ''' plain-text box is visible. Hidden, unlike Collapsed, keeps the layout space of the hidden
    ''' control.
    ''' </summary>
    Public Property PasswortSichtbar As Boolean
        Get
            Return _PasswortSichtbar
        End Get
        Set(value As Boolean)
            _PasswortSichtbar = value
            SetAndNotify(_PasswortSichtbar, value, Function() Me.PasswortSichtbar)
            If value Then
                PasswordBoxVisible = Visibility.Hidden
                PasswordTextBoxVisible = Visibility.Visible
            Else
                PasswordBoxVisible = Visibility.Visible
                PasswordTextBoxVisible = Visibility.Hidden
            End If
        End Set
    End Property
    ''' <summary>
    ''' Starts as False, which matches the initial values of the two Visibility fields below: box
    ''' visible, text box hidden.
    ''' </summary>
    Private _PasswortSichtbar As Boolean = False

    Public Property PasswordBoxVisible As Visibility
        Get
            Return _PasswordBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordBoxVisible = value
            SetAndNotify(_PasswordBoxVisible, value, Function() Me.PasswordBoxVisible)
        End Set
    End Property
    Private _PasswordBoxVisible As Visibility = Visibility.Visible


    Public Property PasswordTextBoxVisible As Visibility
        Get
            Return _PasswordTextBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordTextBoxVisible = value
            SetAndNotify(_PasswordTextBoxVisible, value, Function() Me.PasswordTextBoxVisible)
        End Set
    End Property
    Private _PasswordTextBoxVisible As Visibility = Visibility.Hidden


    ''' <summary>
    ''' Unlike most properties here, this setter has no Equals guard, so every assignment, including
    ''' an unchanged one, goes to SetAndNotify. KoeAufNeuenFtpUmstellen overwrites this value with a
    ''' fixed literal.
    ''' </summary>
    Public Property Bratavan_Phone_VknBratavan As String
        Get
            Return _Bratavan_Phone_VknBratavan
        End Get
        Set(value As String)
            SetAndNotify(_Bratavan_Phone_VknBratavan, value, Function() Me.Bratavan_Phone_VknBratavan)
        End Set
    End Property
    Private _Bratavan_Phone_VknBratavan As String



    Public Property Bratavan_Phone_VknBratavanVerlag As String
        Get
            Return _Bratavan_Phone_VknBratavanVerlag
        End Get
        Set(value As String)
            SetAndNotify(_Bratavan_Phone_VknBratavanVerlag, value, Function() Me.Bratavan_Phone_VknBratavanVerlag)
        End Set
    End Property

    Private _Bratavan_Phone_VknBratavanVerlag As String


    ''' <summary>
    ''' TestBratavanPhone copies this value into GlobalVar. KoeAufNeuenFtpUmstellen fills it from
    ''' Loginname when it is blank.
    ''' </summary>
    Public Property Bratavan_Phone_VKN As String
        Get
            Return _Bratavan_Phone_VKN
        End Get
        Set(value As String)
            SetAndNotify(_Bratavan_Phone_VKN, value, Function() Me.Bratavan_Phone_VKN)
        End Set
    End Property
    Private _Bratavan_Phone_VKN As String


    ''' <summary>
    ''' TestBratavanPhone copies this value into GlobalVar. KoeAufNeuenFtpUmstellen fills it from
    ''' Loginname when it is blank.
    ''' </summary>
    Public Property Bratavan_Phone_Benutzer As String
        Get
            Return _Bratavan_Phone_Benutzer
        End Get
        Set(value As String)
            SetAndNotify(_Bratavan_Phone_Benutzer, value, Function() Me.Bratavan_Phone_Benutzer)
        End Set
    End Property
    Private _Bratavan_Phone_Benutzer As String


    ''' <summary>
    ''' Guarded like the FTP password. KoeAufNeuenFtpUmstellen fills it from Passwort when it is
    ''' blank.
    ''' </summary>
    Public Property Bratavan_Phone_Password As String
        Get
            Return _Bratavan_Phone_Password
        End Get
        Set(value As String)
            If Not Equals(_Bratavan_Phone_Password, value) Then
                SetAndNotify(_Bratavan_Phone_Password, value, Function() Me.Bratavan_Phone_Password)
            End If
        End Set
    End Property
    Private _Bratavan_Phone_Password As String

#End Region
End Class
