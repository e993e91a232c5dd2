' Provides the view and view model for the KassenSichV settings. The view model reads table
' background colours from the Kasse registry section and keeps the QR code size numeric. It guards
' activation with the registered licence count, and it guards deactivation of an existing TSE with
' two confirmations. Once confirmed, it disables the TSS, clears ClientGUID on every Kassen row
' and clears both stored TSS IDs. BeimLaden switches all of these checks off while the view is
' being built, and TSE data from Kasse_TSE_Kopf is loaded once on first access.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Belletra.Basis.Variables
Imports Quatero.Basis.WPF
Imports Belletra.POS.FiskalyConnector
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class KassenSichVView
    Inherits VorgabeViewControl

    Public Sub New()

        ' BeimLaden is raised around InitializeComponent so that setters run during the XAML load
        ' skip the activation dialogs. This happens only when a data context already exists at
        ' this point.
        If Me.DataContext IsNot Nothing Then Me.DataContext.BeimLaden = True
        InitializeComponent()
        If Me.DataContext IsNot Nothing Then Me.DataContext.BeimLaden = False

    End Sub

End Class

Public Class KassenSichVViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' While True, the KassenSichV_Aktiv setter accepts any value without checks or dialogs.
    ''' </summary>
    Public BeimLaden As Boolean = False

    Private m_Hintergrund_Tabelle_NotSelected As String
    Private m_Hintergrund_Tabelle_Selected As String
    Private m_Hintergrund_Tabelle As String

    Sub New()

        '... Wenden Sie bei Bedarf die Hintergrundfarbe der Tabelle an
        Me.BeimLaden = True
        ' Each colour falls back to the named default when the registry key is absent.
        Me.Hintergrund_Tabelle_NotSelected = RegistryStr.GetSetting(RegistrySection.Kasse, "Kasse_Hintergrund_Tabelle_NotSelected", "White")
        Me.Hintergrund_Tabelle = RegistryStr.GetSetting(RegistrySection.Kasse, "Kasse_Hintergund_Tabelle", "White")
        Me.Hintergrund_Tabelle_Selected = RegistryStr.GetSetting(RegistrySection.Kasse, "Kasse_Hintergrund_Tabelle_NotSelected", "LightYellow")

    End Sub

    Public Property Hintergrund_Tabelle_NotSelected() As String
        Get
            Return m_Hintergrund_Tabelle_NotSelected
        End Get
        Set(value As String)
            m_Hintergrund_Tabelle_NotSelected = value
        End Set
    End Property

    Public Property Hintergrund_Tabelle_Selected() As String
        Get
            Return m_Hintergrund_Tabelle_Selected
        End Get
        Set(value As String)
            m_Hintergrund_Tabelle_Selected = value
        End Set
    End Property

    Public Property Hintergrund_Tabelle() As String
        Get
            Return m_Hintergrund_Tabelle
        End Get
        Set(value As String)
            m_Hintergrund_Tabelle = value
        End Set
    End Property

    Public Property KassenSichV_QRCodeSize As String
        Get
            Return _KassenSichV_QRCodeSize
        End Get
        Set(value As String)
            ' Non-numeric input is replaced by the current value. CInt then rounds to a whole
            ' number, so "12.6" becomes 13 and "12.5" becomes 12, because ties go to the even
            ' number. The result is stored back as a string.
            If IsNumeric(value) = False Then
                value = _KassenSichV_QRCodeSize
            End If
            value = CInt(value)
            _KassenSichV_QRCodeSize = value
            If Object.Equals(_KassenSichV_QRCodeSize, value) = False Then SetAndNotify(_KassenSichV_QRCodeSize, value, Function() KassenSichV_QRCodeSize)
        End Set
    End Property
    Private _KassenSichV_QRCodeSize As String


    Public Property KassenSichV_Aktiv As Boolean
        Get
            Return _KassenSichV_Aktiv
        End Get
        Set(value As Boolean)
            ' Checks run only when the change comes from the user, not while loading.
            If BeimLaden = False Then
                If value = True Then
                    ' With no licensed registers, activation is refused. False is stored in the
                    ' field and also saved as the default value "KassenSichV_Aktiv".
                    If GlobalVar.LiBraSRegistierung.KassenSichV_AnzahlKassen = 0 Then
                        EvrovanWpfMsgBox.Show("Vorgabewerte", "KassenSichV", "Sie können die TSE nicht aktivieren, da die Registrierung keine Lizenzen zur Verfügung gestellt hat." & vbNewLine &
                        "Aktivierung wird abgebrochen." & vbNewLine & vbNewLine & "Bitte wenden Sie sich im Zweifelsfall an Musterfirma.", "KassenSichV aktivieren", "OK")
                        _KassenSichV_Aktiv = False
                        value = False
                        Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("KassenSichV_Aktiv", _KassenSichV_Aktiv)
                    Else
                        _KassenSichV_Aktiv = value
                    End If
                Else
                    ' Without a TSS ID there is no active TSE to protect, so deactivation is
                    ' accepted directly.
                    If UtilString.IsStringLeer(KassenSichV_TssID) Then
                        _KassenSichV_Aktiv = value
                    Else
                        ' Deactivation goes ahead only when both dialogs return EvrovanNo. Any
                        ' other answer in either dialog restores the previous value.
                        If EvrovanWpfMsgBox.Show("Kasse Vorgabewerte", "KassenSichV", "Achtung: Wenn Sie die KassenSichV deaktivieren wird die bereits aktive TSE unwiderruflich deaktiviert! Wirklich durchführen?",
                                                 "TSE deaktivieren?", "TSE und Transaktionen behalten (empfohlen)", "TSE deaktivieren") = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                            If EvrovanWpfMsgBox.Show("Kasse Vorgabewerte", "KassenSichV", "Achtung: Sind sie sicher dass sie die TSE deaktivieren wollen? Zusammenführen einer neuen TSE mit der alten ist NICHT möglich!",
                                                     "TSE deaktivieren?", "TSE und Transaktionen behalten (empfohlen)", "TSE deaktivieren") = MsgBoxModel.EvrovanMsgBoxResult.EvrovanNo Then
                                ' The ID is copied first because KassenSichV_TssID is cleared
                                ' below, and the log entry still needs it.
                                Dim sTseID = KassenSichV_TssID
                                ' Only a successful DisableTSS clears the ClientGUID of every
                                ' Kassen row and both TSS IDs. If it fails, the old active state
                                ' is kept.
                                If FiskalyClient.getFiskalyClient(GlobalVar.Fiskaly_TssVersion).DisableTSS("", "", "") Then
                                    Logging.Anlegen("KassenSichV - KassenSichV und TSE durch Kunde deaktiviert. TSE ID " & sTseID, 25, 2, 1)
                                    Datenbank.SQLConnect.RunSql("UPDATE Kassen set ClientGUID = ''", True, True, 30)
                                    KassenSichV_TssID = ""
                                    GlobalVar.Fiskaly_TssID = ""
                                Else
                                    value = _KassenSichV_Aktiv
                                End If
                            Else
                                value = _KassenSichV_Aktiv
                            End If
                        Else
                            value = _KassenSichV_Aktiv
                        End If
                    End If
                End If
            End If
            ' Notification goes out only when the resulting value differs from the field.
            If Object.Equals(_KassenSichV_Aktiv, value) = False Then SetAndNotify(_KassenSichV_Aktiv, value, Function() KassenSichV_Aktiv)
        End Set
    End Property
    Private _KassenSichV_Aktiv As Boolean

    Public Property KassenSichV_TssID As String
        Get
            Return _KassenSichV_TssID
        End Get
        Set(value As String)
            If Object.Equals(_KassenSichV_TssID, value) = False Then SetAndNotify(_KassenSichV_TssID, value, Function() KassenSichV_TssID)
        End Set
    End Property
    Private _KassenSichV_TssID As String

    Public ReadOnly Property objTseInfos As DataView
        Get
            ' The DataView is read from Kasse_TSE_Kopf on first access and cached for the life of
            ' the view model. Later changes to the table do not appear here.
            If m_objTseInfos Is Nothing Then
                m_objTseInfos = Datenbank.SQLConnect.GetData("SELECT TseGuid, TseVersion, PIN, PUK FROM Kasse_TSE_Kopf", False).DefaultView
            End If
            Return m_objTseInfos
        End Get
    End Property
    Private m_objTseInfos As DataView

End Class
