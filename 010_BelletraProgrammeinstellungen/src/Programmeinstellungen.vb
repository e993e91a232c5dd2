' Holds view-model state for two settings screens: colours and a font size for forms, and the mail
' text for a digital till receipt. ProgrammdesignNetViewModel reads its values from the Formen
' registry section when it is constructed. It writes each changed colour straight back through
' RegistryStr.SaveSetting, converting between WPF colours and Win32 integer colour values in both
' directions. Both classes raise change notifications through SetAndNotify so that bound controls
' update.
Imports System.Data.SqlClient
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen


Public Class ProgrammdesignNetViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Sub New()
        MyBase.New()

        ' Each assignment here goes through the property setter, so a loaded colour that differs
        ' from the default Color value is also passed to SaveSetting during construction. The
        ' third argument is the value used when the setting is absent.
        Me.Formularfarbe = ConvertWin32ColorValue(Quatero.Basis.Registry.RegistryInt.GetSetting(Registry.RegistrySection.Formen, "FormularFarbe", 16777215))
        Me.FormularFarbeVon = ConvertWin32ColorValue(Quatero.Basis.Registry.RegistryInt.GetSetting(Registry.RegistrySection.Formen, "FormularFarbeVon", 15329769))
        Me.FormularFarbeBis = ConvertWin32ColorValue(Quatero.Basis.Registry.RegistryInt.GetSetting(Registry.RegistrySection.Formen, "FormularFarbeBis", 12632256))
        ' The setting is assigned to a String property, so its text form is what gets stored, for
        ' example "0" for the default.
        Me.Formular_Schriftgroeße = Quatero.Basis.Registry.RegistryInt.GetSetting(Registry.RegistrySection.Formen, "Formular_Schriftgroeße", 0)
    End Sub

    Private _Formularfarbe As System.Windows.Media.Color
    Public Property Formularfarbe As System.Windows.Media.Color
        Get
            Return Me._Formularfarbe
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            ' The Object.Equals guard means notification and the registry write happen only when
            ' the colour actually changes; assigning the same colour again does nothing.
            If Not Object.Equals(Me._Formularfarbe, value) Then
                Me.SetAndNotify(Of System.Windows.Media.Color)(Me._Formularfarbe, value, Function() Me.Formularfarbe)

                Dim ColorValue2 As Object = Me.ConvertColorValue(value)


                ' The Win32 integer from ConvertColorValue is saved as decimal text. For example,
                ' R=1, G=2, B=3 gives 1 + 2*256 + 3*65536 = 197121, stored as "197121".
                Registry.RegistryStr.SaveSetting(Registry.RegistrySection.Formen, "Formularfarbe", CType(Me.ConvertColorValue(value), String))
            End If
        End Set
    End Property


    Private _FormularFarbeVon As System.Windows.Media.Color
    Public Property FormularFarbeVon As System.Windows.Media.Color
        Get
            Return Me._FormularFarbeVon
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            If Not Object.Equals(Me._FormularFarbeVon, value) Then
                Me.SetAndNotify(Of System.Windows.Media.Color)(Me._FormularFarbeVon, value, Function() Me.FormularFarbeVon)
                Registry.RegistryStr.SaveSetting(Registry.RegistrySection.Formen, "FormularFarbeVon", CType(Me.ConvertColorValue(value), String))
            End If
        End Set
    End Property

    Private _FormularFarbeBis As System.Windows.Media.Color
    Public Property FormularFarbeBis As System.Windows.Media.Color
        Get
            Return Me._FormularFarbeBis
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            If Not Object.Equals(Me._FormularFarbeBis, value) Then
                Me.SetAndNotify(Of System.Windows.Media.Color)(Me._FormularFarbeBis, value, Function() Me.FormularFarbeBis)
                Registry.RegistryStr.SaveSetting(Registry.RegistrySection.Formen, "FormularFarbeBis", CType(Me.ConvertColorValue(value), String))
            End If
        End Set
    End Property

    Private _FormularUeberschriftFarbe As System.Windows.Media.Color
    Public Property FormularUeberschriftFarbe As System.Windows.Media.Color
        Get
            Return Me._FormularUeberschriftFarbe
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            If Not Object.Equals(Me._FormularUeberschriftFarbe, value) Then
                Me.SetAndNotify(Of System.Windows.Media.Color)(Me._FormularUeberschriftFarbe, value, Function() Me.FormularUeberschriftFarbe)
                Registry.RegistryStr.SaveSetting(Registry.RegistrySection.Formen, "FormularUeberschriftFarbe", CType(Me.ConvertColorValue(value), String))
            End If
        End Set
    End Property

    Private _Formular_Schriftgroeße As String
    Public Property Formular_Schriftgroeße As String
        Get
            Return Me._Formular_Schriftgroeße
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(Me._Formular_Schriftgroeße, value) Then
                ' Unlike the colour setters, this one only notifies and passes nothing to the
                ' registry.
                Me.SetAndNotify(Of String)(Me._Formular_Schriftgroeße, value, Function() Me.Formular_Schriftgroeße)
            End If
        End Set
    End Property

    ''' <summary>
    ''' ColorTranslator.ToWin32 packs red into the low byte, then green, then blue, and ignores
    ''' alpha, so the transparency of the colour is not carried into the stored value.
    ''' </summary>
    Public Function ConvertColorValue(ByVal value As System.Windows.Media.Color) As Object

        Dim temp As System.Drawing.Color = System.Drawing.Color.FromArgb(value.A, value.R, value.G, value.B)
        Return System.Drawing.ColorTranslator.ToWin32(temp)
    End Function
    ''' <summary>
    ''' FromWin32 reads the same byte layout and yields a fully opaque colour, so a round trip
    ''' through both conversions keeps R, G and B but ends with A=255. The result is returned as
    ''' Object, and the constructor converts it to Color on assignment.
    ''' </summary>
    Public Function ConvertWin32ColorValue(ByVal ColorValue As System.Int32) As Object
        Dim temp As System.Drawing.Color = System.Drawing.ColorTranslator.FromWin32(ColorValue)
        Return System.Windows.Media.Color.FromArgb(temp.A, temp.R, temp.G, temp.B)

    End Function

End Class

Public Class DigitalerKassenbelegViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Sub New()
        MyBase.New()


    End Sub

    Private _Kasse_DigitalerBeleg_Email_Inhalt As String
    Public Property Kasse_DigitalerBeleg_Email_Inhalt As String
        Get
            Return Me._Kasse_DigitalerBeleg_Email_Inhalt
        End Get
        Set(ByVal value As String)
            ' Is compares references, so only the very same string instance is skipped. Because
            ' the field starts as Nothing, assigning Nothing before any other value returns here
            ' and never receives the default text.
            If Me._Kasse_DigitalerBeleg_Email_Inhalt Is value Then Return

            ' Any value that UtilString.IsStringLeer accepts is replaced by a fixed default
            ' message before it is stored and announced.
            If UtilString.IsStringLeer(value) Then
                value = "Sehr geehrter Kunde," + vbNewLine + vbNewLine + "anbei erhalten Sie Ihren Beleg für den heutigen Einkauf bei uns." & vbNewLine & vbNewLine &
                "Vielen Dank für Ihren Einkauf" & vbNewLine &
                "Ihr Team vom Buchladen"

            End If
            Me.SetAndNotify(Of String)(Me._Kasse_DigitalerBeleg_Email_Inhalt, value, Function() Me.Kasse_DigitalerBeleg_Email_Inhalt)
        End Set
    End Property


End Class
