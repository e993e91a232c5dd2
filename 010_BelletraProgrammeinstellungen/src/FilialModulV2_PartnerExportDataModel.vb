Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Input

Imports System
Imports System.Collections.Generic

Imports LibrasFTPDLL

Public Class FilialModulV2_PartnerExportDataModel
        Inherits ViewModelNotifyPropertyChanged

#Region "Commands"


        Private _CmdFtpTest As UiDelegateCommand
        ''' <summary>
        ''' Created on first read and then reused, so every binding gets the same command instance;
        ''' only an execute action is passed, and missing input is caught inside go instead.
        ''' </summary>
        Public ReadOnly Property CmdFtpTest As ICommand
            Get
                If _CmdFtpTest Is Nothing Then
                _CmdFtpTest = New UiDelegateCommand(Sub() go())
                End If
                Return _CmdFtpTest
            End Get
        End Property

        ''' <summary>
        ''' Only hostname, user name and password are required; server path and local paths are not
        ''' checked, so a test can run with an empty server path. Whitespace-only values count as
        ''' missing.
        ''' </summary>
        Private Function FtpStammdatenEingetragen() As Boolean

            If String.IsNullOrWhiteSpace(PartnerExportHostname) _
                OrElse String.IsNullOrWhiteSpace(PartnerExportUserName) _
                OrElse String.IsNullOrWhiteSpace(PartnerExportPassword) _
                 Then
                Return False
            Else
                Return True
            End If

        End Function

        Private Sub go()

            'Test, ob alle FTP Daten eingetragen sind
            '----------------------------------------
            If Not FtpStammdatenEingetragen() Then
                ' On missing data the user is told and the FTP library is never called.
                EvrovanWpfMsgBox.ShowSimple(String.Format("Es wurden nicht alle notwendigen FTP Stammdaten eingetragen.{0}Verbindungstest wird abgebrochen.", vbCrLf), "", "OK")
                Exit Sub
            End If

            'Server-URL prüfen/basteln
            '-------------------------
            Const SftpPrefixBase As String = "sftp://"
            Dim sftpHostname As String = PartnerExportHostname

            If Not sftpHostname.StartsWith(SftpPrefixBase) Then
                sftpHostname = String.Format("{0}{1}", SftpPrefixBase, sftpHostname)
            End If

            ' The server path is joined after one slash, so the value later passed to SetHostname
            ' is a full URL including the remote directory, not just a host name.
            Dim sftpFullpath As String = String.Format("{0}/{1}", sftpHostname,
                                                       UtilString.SlashAnhängen(PartnerExportServerPfad))

            'Verbindungstest absetzen
            '------------------------
            Dim LibrasFTP As New LibrasFTPDLL.LibrasFTPDLL

            ' A fresh library instance is set up with URL, user and password before
            ' simpleConnectionTest runs; the test changes none of the settings properties.
            LibrasFTP.SetHostname(sftpFullpath)
            LibrasFTP.setUserName(PartnerExportUserName)
            LibrasFTP.SetPassword(PartnerExportPassword)
            Dim ret As Boolean = LibrasFTP.simpleConnectionTest()

            ' The Boolean result is only shown to the user and not stored anywhere.
            If ret = True Then
                EvrovanWpfMsgBox.ShowSimple("Verbindungstest für PartnerExport/Import erfolgreich abgeschlossen", "", "OK")
            Else
                EvrovanWpfMsgBox.ShowSimple("Verbindungstest für PartnerExport/Import fehlgeschlagen", "", "OK")
            End If

        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' Like the other settings setters, the SetAndNotify call is skipped when Object.Equals
        ''' finds the value unchanged (it handles Nothing on either side), so assigning an equal
        ''' value raises no change notification.
        ''' </summary>
        Public Property PartnerExportHostname As String
            Get
                Return _PartnerExportHostname
            End Get
            Set
                If Not Object.Equals(_PartnerExportHostname, Value) Then
                SetAndNotify(_PartnerExportHostname, Value, Function() Me.PartnerExportHostname)
                End If
            End Set
        End Property
        Public Property PartnerExportUserName As String
            Get
                Return _PartnerExportUserName
            End Get
            Set
                If Not Object.Equals(_PartnerExportUserName, Value) Then
                SetAndNotify(_PartnerExportUserName, Value, Function() Me.PartnerExportUserName)
                End If
            End Set
        End Property
        Public Property PartnerExportPassword As String
            Get
                Return _PartnerExportPassword
            End Get
            Set
                If Not Object.Equals(_PartnerExportPassword, Value) Then
                SetAndNotify(_PartnerExportPassword, Value, Function() Me.PartnerExportPassword)
                End If
            End Set
        End Property
        Public Property PartnerExportServerPfad As String
            Get
                Return _PartnerExportServerPfad
            End Get
            Set
                If Not Object.Equals(_PartnerExportServerPfad, Value) Then
                SetAndNotify(_PartnerExportServerPfad, Value, Function() Me.PartnerExportServerPfad)
                End If
            End Set
        End Property
        Public Property PartnerExportLokalerPfad As String
            Get
                Return _PartnerExportLokalerPfad
            End Get
            Set
                If Not Object.Equals(_PartnerExportLokalerPfad, Value) Then
                SetAndNotify(_PartnerExportLokalerPfad, Value, Function() Me.PartnerExportLokalerPfad)
                End If
            End Set
        End Property
        Public Property PartnerImportLokalerPfad As String
        Get
            Return _PartnerImportLokalerPfad
        End Get
            Set(value As String)
                If Not Object.Equals(_PartnerImportLokalerPfad, value) Then
                SetAndNotify(_PartnerImportLokalerPfad, value, Function() Me.PartnerImportLokalerPfad)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Holds a WochentagItem.Number, where 1 to 6 are Monday to Saturday and 0 is Sunday, the
        ''' same numbering as System.DayOfWeek.
        ''' </summary>
        Public Property PartnerExportWochentag As Integer
            Get
                Return _PartnerExportWochentag
            End Get
            Set
                If Not Object.Equals(_PartnerExportWochentag, Value) Then
                SetAndNotify(_PartnerExportWochentag, Value, Function() Me.PartnerExportWochentag)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Kept as plain text; nothing in this class parses or checks the time format.
        ''' </summary>
        Public Property PartnerExportUhrzeit As String
            Get
                Return _PartnerExportUhrzeit
            End Get
            Set
                If Not Object.Equals(_PartnerExportUhrzeit, Value) Then
                SetAndNotify(_PartnerExportUhrzeit, Value, Function() Me.PartnerExportUhrzeit)
                End If
            End Set
        End Property


        ''' <summary>
        ''' Until set, the strings are Nothing and the weekday is 0, which the weekday list maps to
        ''' Sonntag.
        ''' </summary>
        Private _PartnerExportHostname As String
        Private _PartnerExportUserName As String
        Private _PartnerExportPassword As String
        Private _PartnerExportServerPfad As String
        Private _PartnerExportLokalerPfad As String
        Private _PartnerImportLokalerPfad As String
        Private _PartnerExportWochentag As Integer
        Private _PartnerExportUhrzeit As String


        '06.06.17 Property PasswortSichtbar 
        '-----------------------------------------

        Private _PasswortSichtbar As Boolean = False
        ''' <summary>
        ''' These defaults match _PasswortSichtbar = False: the masked control is shown and the
        ''' plain one is hidden.
        ''' </summary>
        Private _PasswordBoxVisible As Visibility = Visibility.Visible
        Private _PasswordTextBoxVisible As Visibility = Visibility.Hidden

        ''' <summary>
        ''' Unlike the settings properties, this setter has no equality guard, so every assignment
        ''' notifies and re-applies both visibilities.
        ''' </summary>
        Public Property PasswortSichtbar As Boolean
            Get
                Return _PasswortSichtbar
            End Get
            Set(value As Boolean)
                _PasswortSichtbar = value
                SetAndNotify(_PasswortSichtbar, value, Function() Me.PasswortSichtbar)

                ' True hides the masked control and shows the plain one, False does the reverse,
                ' so exactly one of the two is Visible. Hidden rather than Collapsed keeps the
                ' hidden control's layout space.
                If value Then
                    Me.PasswordBoxVisible = Visibility.Hidden
                    Me.PasswordTextBoxVisible = Visibility.Visible
                Else
                    Me.PasswordBoxVisible = Visibility.Visible
                    Me.PasswordTextBoxVisible = Visibility.Hidden
                End If

            End Set
        End Property

        ''' <summary>
        ''' No equality guard: each assignment notifies, even when the value is unchanged.
        ''' </summary>
        Public Property PasswordBoxVisible As Visibility
            Get
                Return _PasswordBoxVisible
            End Get
            Set(value As Visibility)
                _PasswordBoxVisible = value
                SetAndNotify(_PasswordBoxVisible, value, Function() Me.PasswordBoxVisible)
            End Set
        End Property

        Public Property PasswordTextBoxVisible As Visibility
            Get
                Return _PasswordTextBoxVisible
            End Get
            Set(value As Visibility)
                _PasswordTextBoxVisible = value
                SetAndNotify(_PasswordTextBoxVisible, value, Function() Me.PasswordTextBoxVisible)
            End Set
        End Property

#End Region


        Private _WochentageListe As List(Of WochentagItem)
        ''' <summary>
        ''' Built on first read with Monday first and Sunday last, numbered 1 to 6 and then 0.
        ''' Assigning Nothing makes the next read rebuild this default list, and the setter raises
        ''' no change notification.
        ''' </summary>
        Public Property WocohentageListe As List(Of WochentagItem)
            Get
                If _WochentageListe Is Nothing Then
                    _WochentageListe = New List(Of WochentagItem)

                    With _WochentageListe

                        .Add(New WochentagItem(1, "Montag"))
                        .Add(New WochentagItem(2, "Dienstag"))
                        .Add(New WochentagItem(3, "Mittwoch"))
                        .Add(New WochentagItem(4, "Donnerstag"))
                        .Add(New WochentagItem(5, "Freitag"))
                        .Add(New WochentagItem(6, "Samstag"))
                        .Add(New WochentagItem(0, "Sonntag"))

                    End With

                End If
                Return _WochentageListe
            End Get
            Set(value As List(Of WochentagItem))
                _WochentageListe = value
            End Set
        End Property


        ''' <summary>
        ''' A number and display name pair; Number is the value matched against
        ''' PartnerExportWochentag.
        ''' </summary>
        Public Class WochentagItem
        Public Property Number As Integer
        Public Property Name As String

            Sub New(Nummer As Integer, Name As String)
                Me.Number = Nummer
                Me.Name = Name
            End Sub

        End Class


    End Class
