' Backs a settings page with closing remarks, the KassenSichV switch, its TSS id and a discount
' value. Most of the logic lives in the KassenSichV_Aktiv setter. Switching on outside a debugger
' may back up and replace the receipt templates once. Switching off while a TSS id is stored asks
' twice before disabling the TSS through the fiskaly client and clearing the stored ids. That
' setter reads KassenSichV_TssID, so the id must already be set when the flag is turned off for
' the confirmation path to run.
Imports System.Windows
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten

Public Class GrundeinstellungenSeite3ViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Reading objBemerkungen creates the instance lazily, so the remarks are loaded into a fresh
    ''' object without any change notification.
    ''' </summary>
    Public Sub New()
        objBemerkungen.Get_Bemerkungen()
    End Sub

    Private m_objBemerkungen As clsDaten_Kasse_AbschlussBemerkung

    ''' <summary>
    ''' The getter never returns Nothing. After Nothing is assigned, the next read creates a new
    ''' empty instance.
    ''' </summary>
    Public Property objBemerkungen As clsDaten_Kasse_AbschlussBemerkung
        Get
            If m_objBemerkungen Is Nothing Then
                m_objBemerkungen = New clsDaten_Kasse_AbschlussBemerkung
            End If
            Return m_objBemerkungen
        End Get
        Set(value As clsDaten_Kasse_AbschlussBemerkung)
            If Object.Equals(m_objBemerkungen, value) Then Return
            SetAndNotify(m_objBemerkungen, value, Function() objBemerkungen)
        End Set
    End Property

    Private _KassenSichV_Aktiv As Boolean
    Public Property KassenSichV_Aktiv As Boolean
        Get
            Return _KassenSichV_Aktiv
        End Get
        Set(value As Boolean)
            ' Activation handling runs only when a debugger is not attached. With a debugger
            ' attached, a True value falls into the Else branch below, like a deactivation.
            If value AndAlso Not System.Diagnostics.Debugger.IsAttached Then
                Dim strDruckerVorlage = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\Kassenbeleg.LST")

                ' Template replacement is guarded by a persisted flag. Once a run has completed,
                ' that flag is saved as True, and later activations skip both the dialog and the
                ' copying.
                If Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("KassenSichV_SicherungGelaufen", False) = False Then
                    If Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Kasse Vorgabewerte", "KassenSichV", "Achtung: Wenn Sie die KassenSichV aktivieren, wird die bisherige Belegvorlage ersetzt " _
                                                   & "und eventuell individuelle Änderungen an dieser gehen verloren. KassenSichV aktivieren?", "KassenSichV aktivieren?",
                                                   "KassenSichV aktivieren", "Nicht aktivieren, Beleg-Vorlage erhalten") = MessageBoxResult.Yes Then


                        ' With zero licensed registers, the activation is aborted. False is
                        ' persisted, and Return skips the final comparison, so no notification is
                        ' raised and the field stays False.
                        If Basis.Variables.GlobalVar.LiBraSRegistierung.KassenSichV_AnzahlKassen = 0 Then
                            Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Vorgabewerte", "KassenSichV", "Sie können die TSE nicht aktivieren, da die Registrierung keine Lizenzen" &
                                                            " zur Verfügung gestellt hat. Aktivierung wird abgebrochen. Bitte wenden Sie sich im Zweifelsfall an Beispielsoft.", "KassenSichV aktivieren", "OK")
                            _KassenSichV_Aktiv = False
                            Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("KassenSichV_Aktiv", _KassenSichV_Aktiv)
                            Return
                        End If

                        ' These are the paths of the A4, A5 and A6 receipt templates. The _ORIG
                        ' paths below are the replacement sources for each.
                        Dim strDrukernameA4 = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\KassenbelegA4.LST")
                        Dim strDrukernameA5 = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\KassenbelegA5.LST")
                        Dim strDrukernameA6 = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\KassenbelegA6.LST")

                        Dim strDruckerVorlageORIG = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\Kassenbeleg_ORIG.lst")
                        Dim strDruckernameA4ORIG = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\KassenbelegA4_ORIG.LST")
                        Dim strDruckernameA5ORIG = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\KassenbelegA5_ORIG.LST")
                        Dim strDruckernameA6ORIG = Basis.Variables.GlobalVar.GetDateinameAllgemein("$Daten$Formular\KassenbelegA6_ORIG.LST")
                        ' Each of the four templates is handled the same way. If it exists, it is
                        ' first copied to a backup, overwriting any older backup; for example,
                        ' Kassenbeleg.LST becomes Kassenbeleg_BKP_KassenSichV.LST. Then it is
                        ' overwritten by its _ORIG file if one exists. A missing template gets
                        ' neither a backup nor a replacement. Replace is case-sensitive, so the
                        ' backup name relies on the uppercase .LST ending.
                        If System.IO.File.Exists(strDruckerVorlage) Then
                            System.IO.File.Copy(strDruckerVorlage, strDruckerVorlage.Replace(".LST", "_BKP_KassenSichV.LST"), True)

                            If System.IO.File.Exists(strDruckerVorlageORIG) Then
                                System.IO.File.Copy(strDruckerVorlageORIG, strDruckerVorlage, True)
                            End If
                        End If
                        If System.IO.File.Exists(strDrukernameA4) Then
                            System.IO.File.Copy(strDrukernameA4, strDrukernameA4.Replace(".LST", "_BKP_KassenSichV.LST"), True)
                            If System.IO.File.Exists(strDruckernameA4ORIG) Then
                                System.IO.File.Copy(strDruckernameA4ORIG, strDrukernameA4, True)
                            End If
                        End If
                        If System.IO.File.Exists(strDrukernameA5) Then
                            System.IO.File.Copy(strDrukernameA5, strDrukernameA5.Replace(".LST", "_BKP_KassenSichV.LST"), True)
                            If System.IO.File.Exists(strDruckernameA5ORIG) Then
                                System.IO.File.Copy(strDruckernameA5ORIG, strDrukernameA5, True)
                            End If
                        End If
                        If System.IO.File.Exists(strDrukernameA6) Then
                            System.IO.File.Copy(strDrukernameA6, strDrukernameA6.Replace(".LST", "_BKP_KassenSichV.LST"), True)
                            If System.IO.File.Exists(strDruckernameA6ORIG) Then
                                System.IO.File.Copy(strDruckernameA6ORIG, strDrukernameA6, True)
                            End If
                        End If

                        ' Nun ist eine Sicherung gelaufen, diese darf nur einmal passieren!
                        Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("KassenSichV_SicherungGelaufen", True)

                        'Ausparken über Kassen hindweg muss aus sein
                        Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("Kasse_AusparkenÜberKassenHinweg", False)
                    Else
                        ' Bei Abbruch ist die KassenSichV IMMER aus!
                        Me._KassenSichV_Aktiv = False
                    End If
                End If
            Else
                ' Without a stored TSS id, there is nothing to deactivate, so the value is taken
                ' as it is. Because the field now equals value, the comparison at the end returns
                ' without notifying.
                If UtilString.IsStringLeer(KassenSichV_TssID) Then
                    _KassenSichV_Aktiv = value
                Else
                    ' The TSS is disabled only when both consecutive dialogs return No.
                    If Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Kasse Vorgabewerte", "KassenSichV", "Achtung: Wenn Sie die KassenSichV deaktivieren wird die bereits aktive TSE unwiderruflich deaktiviert! Wirklich durchführen?", "TSE deaktivieren?",
                                                       "TSE und Transaktionen behalten (empfohlen)", "TSE deaktivieren") = MessageBoxResult.No Then
                        If Quatero.Basis.WPF.EvrovanWpfMsgBox.Show("Kasse Vorgabewerte", "KassenSichV", "Achtung: Sind sie sicher dass sie die TSE deaktivieren wollen? Zusammenführen einer neuen TSE mit der alten ist NICHT möglich!", "TSE deaktivieren?",
                                                       "TSE und Transaktionen behalten (empfohlen)", "TSE deaktivieren") = MessageBoxResult.No Then

                            ' The id is captured before it is cleared, so the log entry can still
                            ' name it.
                            Dim s = KassenSichV_TssID
                            ' The client is chosen by the global TSS version, and DisableTSS is
                            ' called with three empty strings. Logging, the database update and
                            ' the clearing of the ids happen only when it returns True. On False,
                            ' the id stays in place.
                            If Belletra.POS.FiskalyConnector.FiskalyClient.getFiskalyClient(Basis.Variables.GlobalVar.Fiskaly_TssVersion).DisableTSS("", "", "") Then
                                Basis.Logging.Anlegen("KassenSichV - KassenSichV und TSE durch Kunde deaktiviert. TSE ID " & s, Basis.Logging.LibrasModul.POS, Basis.Logging.Wichtigkeit.Warnung, Basis.Logging.LogEintragDebugLevel.Normal)
                                ' Without a WHERE clause, this clears ClientGUID on every row of
                                ' the Kassen table.
                                Quatero.Basis.Datenbank.SQLConnect.RunSql("UPDATE Kassen set ClientGUID = ''", True, True, 30)
                                ' Goes through the property, so the id change is notified. The
                                ' global copy is cleared too, keeping both in step.
                                KassenSichV_TssID = ""
                                Basis.Variables.GlobalVar.Fiskaly_TssID = ""
                            End If
                        End If
                    End If
                End If
            End If
            ' Final store. For example, when switching on with the first dialog confirmed, the
            ' field is still False while value is True, so SetAndNotify stores True and notifies.
            ' Paths that already set the field to value end here silently.
            If EqualityComparer(Of Boolean).Default.Equals(_KassenSichV_Aktiv, value) Then Return
            SetAndNotify(_KassenSichV_Aktiv, value, Function() KassenSichV_Aktiv)
        End Set
    End Property

    Private _KassenSichV_TssID As String
    Public Property KassenSichV_TssID As String
        Get
            Return _KassenSichV_TssID
        End Get
        Set(value As String)
            If EqualityComparer(Of String).Default.Equals(_KassenSichV_TssID, value) Then Return
            SetAndNotify(_KassenSichV_TssID, value, Function() KassenSichV_TssID)
        End Set
    End Property

    Private _RabattVolleMwst As Double
    Public Property RabattVolleMwst As Double
        Get
            Return _RabattVolleMwst
        End Get
        Set(value As Double)
            If EqualityComparer(Of Double).Default.Equals(_RabattVolleMwst, value) Then Return
            SetAndNotify(_RabattVolleMwst, value, Function() RabattVolleMwst)
        End Set
    End Property

End Class
