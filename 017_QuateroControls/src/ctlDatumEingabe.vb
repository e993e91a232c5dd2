' Extends a TextBox for date and time entry. Text written through Text, and text left behind when
' focus moves away, is normalized by UtilString.FormatAsDate with today as the fallback date.
' Three flags choose date, time or both, and whether empty text may stay empty. Key presses only
' arm a flag, so TextDurchEingabeGeaendert is raised on focus loss only when the user typed, not
' when code set the text.
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel

Partial Public Class ctlDatumEingabe
    Inherits TextBox

    Private m_KeyPressed As Boolean = False

#Region "Events"

    Public Event TextDurchEingabeGeaendert(sender As Object, e As EventArgs)

#End Region

#Region "Properties"

    Private _EvrovanDatumEingabe As Boolean
    Public Property EvrovanDatumEingabe() As Boolean
        Get
            Return _EvrovanDatumEingabe
        End Get
        Set(value As Boolean)
            _EvrovanDatumEingabe = value
        End Set
    End Property

    Private _EvrovanUhrzeitEingabe As Boolean
    Public Property EvrovanUhrzeitEingabe() As Boolean
        Get
            Return _EvrovanUhrzeitEingabe
        End Get
        Set(value As Boolean)
            _EvrovanUhrzeitEingabe = value
        End Set
    End Property

    Private _EvrovanLeerstringZulassen As Boolean
    <DefaultValue(False)>
    Public Property EvrovanLeerstringZulassen() As Boolean
        Get
            Return _EvrovanLeerstringZulassen
        End Get
        Set(value As Boolean)
            _EvrovanLeerstringZulassen = value
        End Set
    End Property

#End Region

    Public Sub New()
        EvrovanDatumEingabe = True
        EvrovanUhrzeitEingabe = True
        EvrovanLeerstringZulassen = False

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
    End Sub

    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            If EvrovanLeerstringZulassen AndAlso UtilString.IsStringLeer(value) Then
                MyBase.Text = ""
                Exit Property
            End If
            ' With both flags set, FormatAsDate's full result is kept. Time only yields HH:mm, and
            ' every other case, including both flags off, yields dd.MM.yyyy.
            If EvrovanDatumEingabe AndAlso EvrovanUhrzeitEingabe Then
                MyBase.Text = UtilString.FormatAsDate(value, Date.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe)
            ElseIf EvrovanUhrzeitEingabe Then
                MyBase.Text = Format(UtilString.FormatAsDate(value, Date.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe), "HH:mm")
            Else
                MyBase.Text = Format(UtilString.FormatAsDate(value, Date.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe), "dd.MM.yyyy")
            End If
        End Set
    End Property

    Private Sub ctlDatumEingabe_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        '32 = [Lerzeichen]
        '122 = "z"
        If Asc(e.KeyChar) >= 32 And Asc(e.KeyChar) <= 122 Then
            m_KeyPressed = True
        End If

    End Sub

    Private Sub ctlDatumEingabe_LostFocus(sender As Object, e As System.EventArgs) Handles MyBase.LostFocus
        Debug.Print("ctlDatumEingabe_LostFocus")
        ' Normalizes before raising the event so handlers see the final text. Clearing the flag
        ' limits the event to once per typed edit.
        ValidateDatum()
        If m_KeyPressed Then
            RaiseEvent TextDurchEingabeGeaendert(Me, e)
            m_KeyPressed = False
        End If
    End Sub

    Private Sub ctlDatumEingabe_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Validating
        Debug.Print("ctlDatumEingabe_Validating")
        ValidateDatum()
    End Sub

    ''' <summary>
    ''' Text that already parses as a date is rewritten only if FormatAsDate gives a different value
    ''' or the text contains a comma. Other text becomes empty when that is allowed, and otherwise
    ''' becomes FormatAsDate's result. Writing MyBase.Text skips the override's HH:mm or dd.MM.yyyy
    ''' formatting. This runs from both Validating and LostFocus, so the second call normally finds
    ''' the text already normalized.
    ''' </summary>
    Private Sub ValidateDatum()
        If IsDate(MyBase.Text) Then
            If CDate(MyBase.Text) <> UtilString.FormatAsDate(MyBase.Text, Date.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe) _
                    Or InStr(MyBase.Text, ",") > 0 Then
                MyBase.Text = UtilString.FormatAsDate(MyBase.Text, Date.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe)
            End If
        Else
            If EvrovanLeerstringZulassen AndAlso UtilString.IsStringLeer(MyBase.Text) Then
                MyBase.Text = ""
            Else
                MyBase.Text = UtilString.FormatAsDate(MyBase.Text, Date.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe)
            End If
        End If
    End Sub

End Class
