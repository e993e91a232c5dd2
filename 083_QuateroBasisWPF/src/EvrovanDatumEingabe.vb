' Provides a text box that, on losing focus, rewrites its Text into a normalized date, time or
' date-and-time string using UtilString.FormatAsDate. Three Boolean dependency properties steer
' it. EvrovanDatumEingabe and EvrovanUhrzeitEingabe, both True by default, choose which parts are
' kept, and EvrovanLeerstringZulassen, False by default, lets blank input become empty. Option
' Compare Text makes the string comparison in ValidateDatum case-insensitive.
Option Compare Text
Option Explicit On

Imports System.Windows
Public Class EvrovanDatumEingabe
    Inherits EvrovanTextBox

    '------------------------------------------------------------------------
    'Datums- und Uhrzeiteingabe-Property
    '------------------------------------------------------------------------
    Public Shared ReadOnly EvrovanDatumEingabeProperty As DependencyProperty = _
        DependencyProperty.Register( _
                           "EvrovanDatumEingabe",
                           GetType(Boolean),
                           GetType(EvrovanDatumEingabe),
                           New PropertyMetadata(True))

    Public Property EvrovanDatumEingabe() As Boolean
        Get
            ' The Object returned by GetValue is converted to Boolean implicitly, as are the other
            ' two getters below.
            Return GetValue(EvrovanDatumEingabeProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanDatumEingabeProperty, value)
        End Set
    End Property

    Public Shared ReadOnly EvrovanUhrzeitEingabeProperty As DependencyProperty = _
        DependencyProperty.Register( _
                           "EvrovanUhrzeitEingabe",
                           GetType(Boolean),
                           GetType(EvrovanDatumEingabe),
                           New PropertyMetadata(True))

    Public Property EvrovanUhrzeitEingabe() As Boolean
        Get
            Return GetValue(EvrovanUhrzeitEingabeProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanUhrzeitEingabeProperty, value)
        End Set
    End Property

    Public Shared ReadOnly EvrovanLeerstringZulassenProperty As DependencyProperty = _
        DependencyProperty.Register( _
                           "EvrovanLeerstringZulassen",
                           GetType(Boolean),
                           GetType(EvrovanDatumEingabe),
                           New PropertyMetadata(False))

    Public Property EvrovanLeerstringZulassen() As Boolean
        Get
            Return GetValue(EvrovanLeerstringZulassenProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanLeerstringZulassenProperty, value)
        End Set
    End Property


    Public Shared ReadOnly EvrovanTextProperty As DependencyProperty = DependencyProperty.Register( _
                "EvrovanText", GetType(String), GetType(EvrovanDatumEingabe), New PropertyMetadata(""))

    ''' <summary>
    ''' Text that IsDate already accepts is rewritten only when it differs from the FormatAsDate
    ''' result or contains a comma. Other text is emptied when blanks are allowed and the text is
    ''' blank. Otherwise it is forced through FormatAsDate, with today's date passed along.
    ''' </summary>
    Private Sub ValidateDatum()
        'Datum validieren
        If IsDate(Text) Then
            If Text <> Quatero.Basis.Datentypen.UtilString.FormatAsDate(Text, DateTime.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe) _
            Or InStr(Text, ",") > 0 Then
                Text = Quatero.Basis.Datentypen.UtilString.FormatAsDate(Text, DateTime.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe)
            End If
        Else
            If EvrovanLeerstringZulassen AndAlso Quatero.Basis.Datentypen.UtilString.IsStringLeer(Text) Then
                Text = ""
            Else
                ' With both parts on, the FormatAsDate result is taken as is. With time only, it
                ' is cut to HH:mm. Otherwise, including when both flags are off, it is cut to
                ' dd.MM.yyyy.
                If EvrovanDatumEingabe AndAlso EvrovanUhrzeitEingabe Then
                    Text = Quatero.Basis.Datentypen.UtilString.FormatAsDate(Text, DateTime.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe)
                ElseIf EvrovanUhrzeitEingabe Then
                    Text = Format(Quatero.Basis.Datentypen.UtilString.FormatAsDate(Text, DateTime.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe), "HH:mm")
                Else
                    Text = Format(Quatero.Basis.Datentypen.UtilString.FormatAsDate(Text, DateTime.Today, EvrovanDatumEingabe, EvrovanUhrzeitEingabe), "dd.MM.yyyy")
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' This runs on LostFocus despite its name, so normalization happens whenever the box loses
    ''' focus.
    ''' </summary>
    Private Sub MyBase_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.LostFocus
        ValidateDatum()
    End Sub

End Class
