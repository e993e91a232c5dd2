' Backs a settings view for an order-export format: it exposes connection, identity and address
' fields as bindable properties and wraps each action in a command that is created on first read.
' Construction loads GlobalVar and reads the format's active flag from VorgabewerteBestellExport
' while BeimLaden is still True, so that first assignment writes nothing back. Once a caller sets
' BeimLaden to False, toggling BuchButler_Aktiv writes straight to the database and, when
' switching on, has LiBraSUpdateHandler create the supplier record. The other fields are filled
' through the bound view, the default-values command or a copy of the address held in GlobalVar.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input
Imports LiBraS.Artikel.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Belletra.Basis.Variables
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Quatero.Kasse

Public Class BuchbutlerViewModel
    Inherits ViewModelNotifyPropertyChanged
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Re-implements INotifyPropertyChanged.PropertyChanged with this private event, so listeners
    ''' attached through the interface receive what the setters raise here by property name, in
    ''' addition to whatever SetAndNotify raises in the base class.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Starts True so the constructor's assignment of BuchButler_Aktiv skips the database writes;
    ''' toggling the flag updates the tables only after this has been set to False.
    ''' </summary>
    Public Property BeimLaden As Boolean = True

    Public Sub New()
        ' Loads the shared GlobalVar state before anything reads it; the address command further
        ' down copies its address fields.
        Belletra.Basis.Variables.GlobalVar.LoadVariables()
        ' Reads FormatAktiv of the row whose Zielformat names this export format and passes it
        ' through UtilBool.NZ with False as the second argument; the setter then skips its writes
        ' because BeimLaden is still True.
        Me.BuchButler_Aktiv = UtilBool.NZ(Datenbank.SQLConnect.DLookUp("FormatAktiv", "VorgabewerteBestellExport", "Zielformat='Buchbutler'"), False)
    End Sub
#Region "Create Command"

#Region "CmdApiTest"
    Private _CmdApiTest As UiDelegateCommand

    ''' <summary>
    ''' Created on first read and cached, so every binding gets the same instance; its action only
    ''' shows a fixed error message box and ignores the parameter.
    ''' </summary>
    Public ReadOnly Property CmdApiTest As ICommand
        Get
            If _CmdApiTest Is Nothing Then
                _CmdApiTest = New UiDelegateCommand(Sub(parameter As String) EvrovanWpfMsgBox.ShowSimple("Verbindungstest nicht implementiert", "Fehler", "OK"))
            End If
            Return _CmdApiTest
        End Get
    End Property

#End Region

#Region "CmdBuchbutlerOlaTest"
    Private _CmdBuchbutlerOlaTest As UiDelegateCommand

    Public ReadOnly Property CmdBuchbutlerOlaTest As ICommand
        Get
            If _CmdBuchbutlerOlaTest Is Nothing Then
                ' Like CmdApiTest, this command runs nothing but a fixed error message box.
                _CmdBuchbutlerOlaTest = New UiDelegateCommand(Sub(parameter As String) EvrovanWpfMsgBox.ShowSimple("Buchbutler OLATest nicht implementiert", "Fehler", "OK"))
            End If
            Return _CmdBuchbutlerOlaTest
        End Get
    End Property

#End Region

#End Region

#Region "Properties"

#Region "BuchButler_Aktiv"

#Region "BuchButler_Aktiv "
    Private _BuchButler_Aktiv As Boolean


    ''' <summary>Backing Field: _BuchButler_Aktiv
    ''' </summary>
    Public Property BuchButler_Aktiv As Boolean
        Get
            Return _BuchButler_Aktiv
        End Get
        Set
            ' Database writes happen only when BeimLaden is False, and they run before the early
            ' return below, so assigning the current value again still reissues both updates and,
            ' when True, the supplier creation.
            If Not BeimLaden Then
                If Value Then
                    ' Switching on clears Kunde_Deaktiv for addresses with BarsortimentProfil 10
                    ' in Gruppe 3 and stores -1 as FormatAktiv, which is how VB's True converts to
                    ' an integer.
                    SQLConnect.RunSql("UPDATE Adressen SET Kunde_Deaktiv = 0 WHERE BarsortimentProfil = 10 AND Gruppe=3", True, True, 30)
                    SQLConnect.RunSql("UPDATE VorgabewerteBestellExport SET FormatAktiv=-1 where ZielFormat='Buchbutler'", True, True, 30)
                    ' Runs only when switching on, after both updates; the off branch calls
                    ' nothing to undo what it creates.
                    Dim UpdateHandler As New LiBraSUpdateHandler
                    UpdateHandler.CreateBuchButlerLieferant()
                Else
                    ' Switching off reverses both writes: the same addresses get Kunde_Deaktiv -1
                    ' and FormatAktiv becomes 0.
                    SQLConnect.RunSql("UPDATE Adressen SET Kunde_Deaktiv = -1 WHERE BarsortimentProfil = 10 AND Gruppe=3", True, True, 30)
                    SQLConnect.RunSql("UPDATE VorgabewerteBestellExport SET FormatAktiv=0 where ZielFormat='Buchbutler'", True, True, 30)
                End If
            End If
            If Object.Equals(_Hostname, value) Then Return
            ' Stores and notifies through the base helper, then raises the interface event by name
            ' so both notification paths fire.
            SetAndNotify(_BuchButler_Aktiv, value, Function() BuchButler_Aktiv)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("BuchButler_Aktiv"))
        End Set
    End Property

#End Region


#End Region

#Region "Hostname"

#Region "Hostname "
    Private _Hostname As String


    ''' <summary>Backing Field: _Hostname
    ''' </summary>
    Public Property Hostname As String
        Get
            Return _Hostname
        End Get
        Set
            If Object.Equals(_Hostname, value) Then Return
            SetAndNotify(_Hostname, value, Function() Hostname)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Hostname"))
        End Set
    End Property

#End Region


#End Region

#Region "Email"

#Region "Email "
    Private _Email As String


    ''' <summary>Backing Field: _Email
    ''' </summary>
    Public Property Email As String
        Get
            Return _Email
        End Get
        Set
            If Object.Equals(_Email, value) Then Return
            SetAndNotify(_Email, value, Function() Email)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Email"))
        End Set
    End Property

#End Region


#End Region

#Region "LoginName"

#Region "LoginName "
    Private _LoginName As String


    ''' <summary>Backing Field: _LoginName
    ''' </summary>
    Public Property LoginName As String
        Get
            Return _LoginName
        End Get
        Set
            If Object.Equals(value, _LoginName) Then Return
            _LoginName = value
            SetAndNotify(_LoginName, value, Function() LoginName)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("LoginName"))
        End Set
    End Property

#End Region


#End Region

#Region "Passwort"

#Region "Passwort "
    Private _Passwort As String


    ''' <summary>Backing Field: _Passwort
    ''' </summary>
    Public Property Passwort As String
        Get
            Return _Passwort
        End Get
        Set
            If Object.Equals(_Passwort, value) Then Return
            SetAndNotify(_Passwort, value, Function() Passwort)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Passwort"))
        End Set
    End Property

    Private _PasswortSichtbar As Boolean = False
    ''' <summary>
    ''' Switches which of two password inputs is shown: True makes the text box Visible and the
    ''' password box Hidden, False the reverse. Hidden, unlike Collapsed, keeps each control's
    ''' layout space.
    ''' </summary>
    Public Property PasswortSichtbar As Boolean
        Get
            Return _PasswortSichtbar
        End Get
        Set(value As Boolean)
            _PasswortSichtbar = value
            SetAndNotify(_PasswortSichtbar, value, Function() PasswortSichtbar)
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
    ''' Starts Visible while the text box starts Hidden, matching the initial False of
    ''' PasswortSichtbar.
    ''' </summary>
    Private _PasswordBoxVisible As Visibility = Visibility.Visible
    Public Property PasswordBoxVisible As Visibility
        Get
            Return _PasswordBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordBoxVisible = value
            SetAndNotify(_PasswordBoxVisible, value, Function() PasswordBoxVisible)
        End Set
    End Property

    Private _PasswordTextBoxVisible As Visibility = Visibility.Hidden
    Public Property PasswordTextBoxVisible As Visibility
        Get
            Return _PasswordTextBoxVisible
        End Get
        Set(value As Visibility)
            _PasswordTextBoxVisible = value
            SetAndNotify(_PasswordTextBoxVisible, value, Function() PasswordTextBoxVisible)
        End Set
    End Property


#End Region



#End Region

#Region "CollectKey"

#Region "CollectKey "
    ''' <summary>
    ''' Copied to the clipboard by CmdCopyCollectKeyToClipboard.
    ''' </summary>
    Private _CollectKey As String


    ''' <summary>Backing Field: _CollectKey
    ''' </summary>
    Public Property CollectKey As String
        Get
            Return _CollectKey
        End Get
        Set
            If Object.Equals(_CollectKey, value) Then Return
            SetAndNotify(_CollectKey, value, Function() CollectKey)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("CollectKey"))
        End Set
    End Property

#End Region


#End Region

#Region "VkN"

#Region "VkN "
    ''' <summary>
    ''' Filled by DoStandardwerteSetzen from the FirmaVN program default.
    ''' </summary>
    Private _VKN As String


    ''' <summary>Backing Field: _VKN
    ''' </summary>
    Public Property VKN As String
        Get
            Return _VKN
        End Get
        Set
            If Object.Equals(_VKN, value) Then Return
            SetAndNotify(_VKN, value, Function() VKN)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("VKN"))
        End Set
    End Property

#End Region


#End Region

#Region "EmpfaengerVKN"

#Region "EmpfaengerVKN "
    ''' <summary>
    ''' Set by DoStandardwerteSetzen from the supplier's VerkehrsNr, with a fixed fallback number
    ''' when that is empty.
    ''' </summary>
    Private _EmpfaengerVKN As String


    ''' <summary>Backing Field: _EmpfaengerVKN
    ''' </summary>
    Public Property EmpfaengerVKN As String
        Get
            Return _EmpfaengerVKN
        End Get
        Set
            If Object.Equals(_EmpfaengerVKN, value) Then Return
            SetAndNotify(_EmpfaengerVKN, value, Function() EmpfaengerVKN)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("EmpfaengerVKN"))
        End Set
    End Property

#End Region


#End Region

#Region "ELS_DownloadPfad"

#Region "ELS_DownloadPfad "
    ''' <summary>
    ''' Set to a fixed local folder by DoStandardwerteSetzen.
    ''' </summary>
    Private _ELS_DownloadPfad As String


    ''' <summary>Backing Field: _ELS_DownloadPfad
    ''' </summary>
    Public Property ELS_DownloadPfad As String
        Get
            Return _ELS_DownloadPfad
        End Get
        Set
            If Object.Equals(_ELS_DownloadPfad, value) Then Return
            SetAndNotify(_ELS_DownloadPfad, value, Function() ELS_DownloadPfad)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("ELS_DownloadPfad"))
        End Set
    End Property

#End Region


#End Region


#End Region

#Region "CmdStandardwerteSetzen"
    Private _CmdStandardwerteSetzen As UiDelegateCommand

    Public ReadOnly Property CmdStandardwerteSetzen As ICommand
        Get
            If _CmdStandardwerteSetzen Is Nothing Then
                _CmdStandardwerteSetzen = New UiDelegateCommand(Sub() DoStandardwerteSetzen())
            End If
            Return _CmdStandardwerteSetzen
        End Get
    End Property

    ''' <summary>
    ''' Fills the connection fields with defaults: a fixed host and download path, VKN and Email
    ''' from the program defaults FirmaVN and FirmaEmail, and EmpfaengerVKN from the supplier
    ''' address whose number is stored under BuchbutlerAdressNr. Every assignment goes through a
    ''' setter, so the view is notified of each change.
    ''' </summary>
    Private Sub DoStandardwerteSetzen()
        Me.Hostname = "https://api.buchbutler.de"
        Me.VKN = VorgabeStr.GetVorgabewert("FirmaVN", "")
        Me.ELS_DownloadPfad = "C:\LiBraS\TEMP\ELS"
        Me.Email = VorgabeStr.GetVorgabewert("FirmaEmail")
        Dim SAdr = VorgabeStr.GetVorgabewert("BuchbutlerAdressNr", "")
        ' An empty setting skips the lookup entirely and leaves EmpfaengerVKN as it was: a
        ' previous non-empty value stays, while an empty one is caught by the fallback below.
        If Not "".Equals(SAdr) Then
            ' CInt throws on text that is not a whole number, so the stored setting must hold a
            ' plain address number.
            Dim Lieferant = New BelleTra.Adressen.Adresse(CInt(SAdr), BelleTra.Adressen.Allgemein.AdrGruppe.Lieferant)
            If Lieferant IsNot Nothing Then
                ' Nachlesen is called before VerkehrsNr is read; the number passes through
                ' UtilString.NZ with an empty default, and an empty result is replaced by the
                ' fallback below.
                Lieferant.Nachlesen()
                Me.EmpfaengerVKN = UtilString.NZ(Lieferant.VerkehrsNr, "")
            Else
                Me.EmpfaengerVKN = "15068"
            End If
        End If
        ' Final guard for every path: an empty or Nothing receiver number is replaced by the fixed
        ' value, so the field is not left empty when this method returns.
        If String.IsNullOrEmpty(Me.EmpfaengerVKN) Then
            Me.EmpfaengerVKN = "15068"
        End If
    End Sub
#End Region

#Region "CmdCopyCollectKeyToClipboard"
    Private _CmdCopyCollectKeyToClipboard As UiDelegateCommand
    Public ReadOnly Property CmdCopyCollectKeyToClipboard As UiDelegateCommand
        Get
            If _CmdCopyCollectKeyToClipboard Is Nothing Then
                _CmdCopyCollectKeyToClipboard = New UiDelegateCommand(Sub() doCopyCollectKeyToClipboard())
            End If
            Return _CmdCopyCollectKeyToClipboard
        End Get
    End Property

    ''' <summary>
    ''' Any exception from the clipboard call, including the ArgumentNullException that SetText
    ''' throws for a Nothing CollectKey, is caught and discarded, so the user gets no feedback when
    ''' copying fails.
    ''' </summary>
    Private Sub doCopyCollectKeyToClipboard()
        Try
            System.Windows.Clipboard.SetText(CollectKey)
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Buchbutler_Adresse_Name"

#Region "Buchbutler_Adresse_Name "
    ''' <summary>
    ''' In the code here, the seven address fields starting with this one are filled only by
    ''' doAdrAusFirmendatenÜbernehmen from GlobalVar.
    ''' </summary>
    Private _Buchbutler_Adresse_Name As String

    ''' <summary>Backing Field: _Buchbutler_Adresse_Name
    ''' </summary>
    Public Property Buchbutler_Adresse_Name As String
        Get
            Return _Buchbutler_Adresse_Name
        End Get
        Set
            If Object.Equals(_Buchbutler_Adresse_Name, value) Then Return
            SetAndNotify(_Buchbutler_Adresse_Name, value, Function() Buchbutler_Adresse_Name)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Buchbutler_Adresse_Name"))
        End Set
    End Property

#End Region


#End Region

#Region "Buchbutler_Adresse_Strasse"

#Region "Buchbutler_Adresse_Strasse "
    Private _Buchbutler_Adresse_Strasse As String

    ''' <summary>Backing Field: _Buchbutler_Adresse_Strasse
    ''' </summary>
    Public Property Buchbutler_Adresse_Strasse As String
        Get
            Return _Buchbutler_Adresse_Strasse
        End Get
        Set
            If Object.Equals(_Buchbutler_Adresse_Strasse, value) Then Return
            SetAndNotify(_Buchbutler_Adresse_Strasse, value, Function() Buchbutler_Adresse_Strasse)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Buchbutler_Adresse_Strasse"))
        End Set
    End Property

#End Region


#End Region

#Region "Buchbutler_Adresse_Hausnummer"

#Region "Buchbutler_Adresse_Hausnummer "
    Private _Buchbutler_Adresse_Hausnummer As String

    ''' <summary>Backing Field: _Buchbutler_Adresse_Hausnummer
    ''' </summary>
    Public Property Buchbutler_Adresse_Hausnummer As String
        Get
            Return _Buchbutler_Adresse_Hausnummer
        End Get
        Set
            If Object.Equals(_Buchbutler_Adresse_Hausnummer, value) Then Return
            SetAndNotify(_Buchbutler_Adresse_Hausnummer, value, Function() Buchbutler_Adresse_Hausnummer)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Buchbutler_Adresse_Hausnummer"))
        End Set
    End Property

#End Region


#End Region

#Region "Buchbutler_Adresse_Land"

#Region "Buchbutler_Adresse_Land "
    Private _Buchbutler_Adresse_Land As String

    ''' <summary>Backing Field: _Buchbutler_Adresse_Land
    ''' </summary>
    Public Property Buchbutler_Adresse_Land As String
        Get
            Return _Buchbutler_Adresse_Land
        End Get
        Set
            If Object.Equals(_Buchbutler_Adresse_Land, value) Then Return
            SetAndNotify(_Buchbutler_Adresse_Land, value, Function() Buchbutler_Adresse_Land)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Buchbutler_Adresse_Land"))
        End Set
    End Property

#End Region


#End Region

#Region "Buchbutler_Adresse_PLZ"

#Region "Buchbutler_Adresse_PLZ "
    Private _Buchbutler_Adresse_PLZ As String

    ''' <summary>Backing Field: _Buchbutler_Adresse_PLZ
    ''' </summary>
    Public Property Buchbutler_Adresse_PLZ As String
        Get
            Return _Buchbutler_Adresse_PLZ
        End Get
        Set
            If Object.Equals(_Buchbutler_Adresse_PLZ, value) Then Return
            SetAndNotify(_Buchbutler_Adresse_PLZ, value, Function() Buchbutler_Adresse_PLZ)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Buchbutler_Adresse_PLZ"))
        End Set
    End Property

#End Region


#End Region

#Region "Buchbutler_Adresse_Ort"

#Region "Buchbutler_Adresse_Ort "
    Private _Buchbutler_Adresse_Ort As String

    ''' <summary>Backing Field: _Buchbutler_Adresse_Ort
    ''' </summary>
    Public Property Buchbutler_Adresse_Ort As String
        Get
            Return _Buchbutler_Adresse_Ort
        End Get
        Set
            If Object.Equals(_Buchbutler_Adresse_Ort, value) Then Return
            SetAndNotify(_Buchbutler_Adresse_Ort, value, Function() Buchbutler_Adresse_Ort)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Buchbutler_Adresse_Ort"))
        End Set
    End Property

#End Region


#End Region

#Region "Buchbutler_Adresse_Telefon"

#Region "Buchbutler_Adresse_Telefon "
    Private _Buchbutler_Adresse_Telefon As String

    ''' <summary>Backing Field: _Buchbutler_Adresse_Telefon
    ''' </summary>
    Public Property Buchbutler_Adresse_Telefon As String
        Get
            Return _Buchbutler_Adresse_Telefon
        End Get
        Set
            If Object.Equals(_Buchbutler_Adresse_Telefon, value) Then Return
            SetAndNotify(_Buchbutler_Adresse_Telefon, value, Function() Buchbutler_Adresse_Telefon)
            RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs("Buchbutler_Adresse_Telefon"))
        End Set
    End Property

#End Region


#End Region

#Region "CmdAdresseAusFirmenDatenübernehmen"
    Private _CmdAdresseAusFirmenDatenübernehmen As UiDelegateCommand

    Public ReadOnly Property CmdAdresseAusFirmenDatenübernehmen As ICommand
        Get
            If _CmdAdresseAusFirmenDatenübernehmen Is Nothing Then
                _CmdAdresseAusFirmenDatenübernehmen = New UiDelegateCommand(Sub() doAdrAusFirmendatenÜbernehmen())
            End If
            Return _CmdAdresseAusFirmenDatenübernehmen
        End Get
    End Property

    ''' <summary>
    ''' The GlobalVar call runs first so the seven copies below read whatever address it leaves
    ''' there; each copy goes through its setter, so fields whose value is unchanged raise no
    ''' notification.
    ''' </summary>
    Private Sub doAdrAusFirmendatenÜbernehmen()

        GlobalVar.BuchbutlerAdresseAusFirmierungÜbernehmen()


        Me.Buchbutler_Adresse_Name = GlobalVar.Buchbutler_Adresse_Name
        Me.Buchbutler_Adresse_Strasse = GlobalVar.Buchbutler_Adresse_Strasse
        Me.Buchbutler_Adresse_Hausnummer = GlobalVar.Buchbutler_Adresse_Hausnummer
        Me.Buchbutler_Adresse_Land = GlobalVar.Buchbutler_Adresse_Land
        Me.Buchbutler_Adresse_PLZ = GlobalVar.Buchbutler_Adresse_PLZ
        Me.Buchbutler_Adresse_Ort = GlobalVar.Buchbutler_Adresse_Ort
        Me.Buchbutler_Adresse_Telefon = GlobalVar.Buchbutler_Adresse_Telefon


    End Sub

#End Region

End Class
