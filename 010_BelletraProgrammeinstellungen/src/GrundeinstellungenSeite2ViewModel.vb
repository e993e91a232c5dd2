' Loads cash-register settings for one settings page from the registry and the defaults store,
' exposes them as change-notifying properties, and writes the input mode back on unload. The
' constructor raises BeimLesen while it fills the values, which suppresses the message boxes and
' the payment-usage check in the setters. KassierenEingabeArt and the three btnEingabeArt flags
' are kept in step: the constructor sets the matching flag from the stored number, and setting a
' flag to True writes its number back. The two free payment labels can change only while no
' payment of that kind exists in KassenZahlungen, as checked by ZahlungBereitsVerwendet.
Imports System.Runtime.CompilerServices
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.WPF
Imports Quatero.Kasse.Daten

Public Class GrundeinstellungenSeite2ViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged
    ''' <summary>
    ''' True only for the span of the constructor. While it is set, the label setters neither query
    ''' the database nor show a message, and the Zugelassen setters show no hint.
    ''' </summary>
    Dim BeimLesen As Boolean = False

    Public Sub New()
        Me.BeimLesen = True
        ' The registry default is 1, so without a stored value btnEingabeArt_Geldschein is the
        ' flag selected below.
        KassierenEingabeArt = RegistryStr.GetSetting(RegistrySection.Kasse, "KassierenEingabeArt", 1)
        DefaultZahlart = CByte(RegistryInt.GetSetting(RegistrySection.Kasse, "Kasse_DefaultZahlart", 0))
        ' Any stored value other than 0, 1 or 2 leaves all three flags False. Setting a flag calls
        ' back into KassierenEingabeArt with the same number, and the Equals check there makes
        ' that call a no-op.
        Select Case KassierenEingabeArt
            Case 1
                btnEingabeArt_Geldschein = True
            Case 2
                btnEingabeArt_Tasten = True
            Case 0
                btnEingabeArt_Ohne = True
        End Select
        ' These four values are written straight to the fields, so the property setters and their
        ' checks do not run here.
        m_Zahlung_Frei1_Zugelassen = RegistryBool.GetSetting(RegistrySection.Kasse, "Kasse_Zahlung_Frei1_Zugelassen", False)
        m_Zahlung_Frei2_Zugelassen = RegistryBool.GetSetting(RegistrySection.Kasse, "Kasse_Zahlung_Frei2_Zugelassen", False)
        m_Zahlung_Frei1_Lable = VorgabeStr.GetVorgabewert("Kasse_Zahlung_Frei1_Lable", "Frei1")
        m_Zahlung_Frei2_Lable = VorgabeStr.GetVorgabewert("Kasse_Zahlung_Frei2_Lable", "Frei2")
        Me.BeimLesen = False

    End Sub


#Region "Eingebaute Vorgabewerte"

    Private _KassierenEingabeArt As Integer

    Public Property KassierenEingabeArt As Integer
        Get
            Return _KassierenEingabeArt
        End Get
        Set
            If Not Equals(_KassierenEingabeArt, value) Then
                SetAndNotify(_KassierenEingabeArt, value, Function() KassierenEingabeArt)

            End If
        End Set
    End Property

    Private _DefaultZahlart As Byte

    Public Property DefaultZahlart As Byte
        Get
            Return _DefaultZahlart
        End Get
        Set
            If Not Equals(_DefaultZahlart, value) Then
                SetAndNotify(_DefaultZahlart, value, Function() DefaultZahlart)
            End If
        End Set
    End Property

    Private _btnEingabeArt_Geldschein As Boolean

    Public Property btnEingabeArt_Geldschein As Boolean
        Get
            Return _btnEingabeArt_Geldschein
        End Get
        Set
            If Not Equals(_btnEingabeArt_Geldschein, value) Then
                SetAndNotify(_btnEingabeArt_Geldschein, value, Function() btnEingabeArt_Geldschein)
                ' Only True changes the mode. Clearing the flag leaves KassierenEingabeArt as it
                ' is, and the other two flags are not reset here, so keeping just one of them True
                ' is up to whoever sets them.
                If value Then
                    KassierenEingabeArt = 1
                End If
            End If
        End Set
    End Property

    Private _btnEingabeArt_Tasten As Boolean

    Public Property btnEingabeArt_Tasten As Boolean
        Get
            Return _btnEingabeArt_Tasten
        End Get
        Set
            If Not Equals(_btnEingabeArt_Tasten, value) Then
                SetAndNotify(_btnEingabeArt_Tasten, value, Function() btnEingabeArt_Tasten)
                If value Then
                    KassierenEingabeArt = 2
                End If
            End If
        End Set
    End Property

    Private _btnEingabeArt_Ohne As Boolean

    Public Property btnEingabeArt_Ohne As Boolean
        Get
            Return _btnEingabeArt_Ohne
        End Get
        Set
            If Not Equals(_btnEingabeArt_Ohne, value) Then
                SetAndNotify(_btnEingabeArt_Ohne, value, Function() btnEingabeArt_Ohne)
                If value Then
                    KassierenEingabeArt = 0
                End If
            End If
        End Set
    End Property

#End Region


    Private m_Zahlung_Frei1_Lable As String = "Frei1"

    Public Property Zahlung_Frei1_Lable As String
        Get

            Return m_Zahlung_Frei1_Lable
        End Get
        Set

            If Not Equals(m_Zahlung_Frei1_Lable, value) Then
                ' The label may change only after construction and only while no payment of this
                ' free type is recorded. Example: the user enters "Gutschein" while
                ' KassenZahlungen holds a row with ZahlungsArt 11; the message appears and the
                ' label stays "Frei1".
                If Not BeimLesen AndAlso Not ZahlungBereitsVerwendet(1) Then
                    m_Zahlung_Frei1_Lable = value
                Else
                    If Not BeimLesen Then EvrovanWpfMsgBox.ShowSimple("Die Zahlungsart wurde bereits verwendet, eine Änderung ist nicht mehr möglich", "Achtung", "OK")
                    ' The value is replaced by the stored label, so the SetAndNotify call below
                    ' receives the old text rather than the rejected one.
                    value = m_Zahlung_Frei1_Lable
                End If
                SetAndNotify(m_Zahlung_Frei1_Lable, value, Function() Zahlung_Frei1_Lable)
            End If
        End Set
    End Property


    Private m_Zahlung_Frei1_Zugelassen As Boolean

    Public Property Zahlung_Frei1_Zugelassen As Boolean
        Get

            Return m_Zahlung_Frei1_Zugelassen
        End Get
        Set

            If Not Equals(m_Zahlung_Frei1_Zugelassen, value) Then
                m_Zahlung_Frei1_Zugelassen = value
                ' The hint appears only when the user switches the type on, not when it is
                ' switched off or loaded.
                If Not BeimLesen AndAlso m_Zahlung_Frei1_Zugelassen Then EvrovanWpfMsgBox.ShowSimple("Bitte beachten Sie, dass die Bezeichnung der Zahlungsart nach der ersten Verwendung NICHT mehr änderbar ist", "Achtung", "OK")
                SetAndNotify(m_Zahlung_Frei1_Zugelassen, value, Function() Zahlung_Frei1_Zugelassen)
            End If


        End Set
    End Property

    Private m_Zahlung_Frei2_Lable As String = "Frei2"

    Public Property Zahlung_Frei2_Lable As String
        Get

            Return m_Zahlung_Frei2_Lable
        End Get
        Set

            If Not Equals(m_Zahlung_Frei2_Lable, value) Then
                ' Same rule as Zahlung_Frei1_Lable, but checked through
                ' ZahlungBereitsVerwendet(2), which counts ZahlungsArt 12.
                If Not BeimLesen AndAlso Not ZahlungBereitsVerwendet(2) Then
                    m_Zahlung_Frei2_Lable = value
                Else
                    If Not BeimLesen Then EvrovanWpfMsgBox.ShowSimple("Die Zahlungsart wurde bereits verwendet, eine Änderung ist nicht mehr möglich", "Achtung", "OK")
                    value = m_Zahlung_Frei2_Lable
                End If
                SetAndNotify(m_Zahlung_Frei2_Lable, value, Function() Zahlung_Frei2_Lable)
            End If
        End Set
    End Property


    Private m_Zahlung_Frei2_Zugelassen As Boolean

    Public Property Zahlung_Frei2_Zugelassen As Boolean
        Get

            Return m_Zahlung_Frei2_Zugelassen
        End Get
        Set

            If Not Equals(m_Zahlung_Frei2_Zugelassen, value) Then
                m_Zahlung_Frei2_Zugelassen = value
                If Not BeimLesen AndAlso m_Zahlung_Frei2_Zugelassen Then EvrovanWpfMsgBox.ShowSimple("Bitte beachten Sie, dass die Bezeichnung der Zahlungsart nach der ersten Verwendung NICHT mehr änderbar ist", "Achtung", "OK")
                SetAndNotify(m_Zahlung_Frei2_Zugelassen, value, Function() Zahlung_Frei2_Zugelassen)
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns True when KassenZahlungen has at least one row for the free type: Art 1 counts
    ''' ZahlungsArt 11, Art 2 counts ZahlungsArt 12, and any other Art gives False. Because And does
    ''' not short-circuit, the count queries also run when Art does not match the branch.
    ''' </summary>
    Private Function ZahlungBereitsVerwendet(ByVal Art As Integer) As Boolean
        If Art = 1 And Vorgabewerte.SqlConnector.DCount("ZahlungsArt", "KassenZahlungen", "ZahlungsArt=" & 11) > 0 Then
            Return True
        ElseIf Art = 2 And Vorgabewerte.SqlConnector.DCount("ZahlungsArt", "KassenZahlungen", "ZahlungsArt=" & 12) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Saves only KassierenEingabeArt, read from the passed instance rather than from Me;
    ''' DefaultZahlart and the free payment settings are not written here. A Nothing argument saves
    ''' nothing, and the result is True in every case.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(ByVal GrundeinstellungenSeite2ViewModel As GrundeinstellungenSeite2ViewModel) As Boolean

        If GrundeinstellungenSeite2ViewModel IsNot Nothing Then


            RegistryStr.SaveSetting(RegistrySection.Kasse, "KassierenEingabeArt", GrundeinstellungenSeite2ViewModel.KassierenEingabeArt, 1)

        End If
        Return True

    End Function
End Class
