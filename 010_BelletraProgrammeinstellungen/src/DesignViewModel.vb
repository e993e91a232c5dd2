' Holds the form colors and the font size that the design settings view binds to. The constructor
' reads four Win32 color integers from the Allgemein registry section and converts them to WPF
' colors. Each setter raises a change notification only when the value really changes.
' Formularfarbe, FormularFarbeVon and FormularUeberschriftFarbe then write the new color back as a
' Win32 integer. ConvertColorValue and ConvertWin32ColorValue translate between the two color
' forms through System.Drawing.
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Registry
Imports System.Windows.Media

Public Class DesignViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private _Formularfarbe As System.Windows.Media.Color
    Private _FormularFarbeVon As System.Windows.Media.Color
    Private _FormularFarbeBis As System.Windows.Media.Color
    Private _FormularUeberschriftFarbe As System.Windows.Media.Color
    Private _Formular_Schriftgroeße As String

    ''' <summary>
    ''' The colors are assigned through the properties, not the fields. A loaded color has alpha
    ''' 255, so it always differs from the all-transparent default of the field. Construction
    ''' therefore raises notifications and runs the saving setters.
    ''' </summary>
    Sub New()

        ' CInt parses the stored string. A value that is not numeric throws, and construction
        ' fails.
        Formularfarbe = ConvertWin32ColorValue(CInt(RegistryStr.GetSetting(RegistrySection.Allgemein, "FormularFarbe")))
        FormularFarbeVon = ConvertWin32ColorValue(CInt(RegistryStr.GetSetting(RegistrySection.Allgemein, "FormularFarbeVon")))
        FormularFarbeBis = ConvertWin32ColorValue(CInt(RegistryStr.GetSetting(RegistrySection.Allgemein, "FormularFarbeBis")))
        FormularUeberschriftFarbe = ConvertWin32ColorValue(CInt(RegistryStr.GetSetting(RegistrySection.Allgemein, "FormularUeberschriftFarbe")))

    End Sub

#Region "Properties"

    Public Property Formularfarbe() As System.Windows.Media.Color
        Get
            Return _Formularfarbe
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            ' Object.Equals compares the boxed colors by value. Setting the same color again
            ' neither notifies nor writes to the registry.
            If Not Object.Equals(_Formularfarbe, value) Then
                SetAndNotify(_Formularfarbe, value, Function() Me.Formularfarbe)
                Dim test As Object = ConvertColorValue(value)
                ' Stored as the Win32 integer without alpha. For example, opaque red (A255, R255,
                ' G0, B0) is saved as 255.
                RegistryStr.SaveSetting(RegistrySection.Allgemein, "Formularfarbe", ConvertColorValue(value))
            End If
        End Set
    End Property

    Public Property FormularFarbeVon() As System.Windows.Media.Color
        Get
            Return _FormularFarbeVon
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            If Not Object.Equals(_FormularFarbeVon, value) Then
                SetAndNotify(_FormularFarbeVon, value, Function() Me.FormularFarbeVon)
                RegistryStr.SaveSetting(RegistrySection.Allgemein, "FormularFarbeVon", ConvertColorValue(value))
            End If
        End Set
    End Property

    Public Property FormularFarbeBis() As System.Windows.Media.Color
        Get
            Return _FormularFarbeBis
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            If Not Object.Equals(_FormularFarbeBis, value) Then
                SetAndNotify(_FormularFarbeBis, value, Function() Me.FormularFarbeBis)
            End If
        End Set
    End Property

    Public Property FormularUeberschriftFarbe() As System.Windows.Media.Color
        Get
            Return _FormularUeberschriftFarbe
        End Get
        Set(ByVal value As System.Windows.Media.Color)
            If Not Object.Equals(_FormularUeberschriftFarbe, value) Then
                SetAndNotify(_FormularUeberschriftFarbe, value, Function() Me.FormularUeberschriftFarbe)
                RegistryStr.SaveSetting(RegistrySection.Allgemein, "FormularUeberschriftFarbe", ConvertColorValue(value))
            End If
        End Set
    End Property

    ''' <summary>
    ''' The font size is kept only in memory. No registry read or write happens here.
    ''' </summary>
    Public Property Formular_Schriftgroeße() As String
        Get
            Return _Formular_Schriftgroeße
        End Get
        Set(ByVal value As String)
            If Not Object.Equals(_Formular_Schriftgroeße, value) Then
                SetAndNotify(_Formular_Schriftgroeße, value, Function() Me.Formular_Schriftgroeße)
            End If
        End Set
    End Property

#End Region

#Region "Convert Color Routinen"

    ''' <summary>
    ''' ToWin32 drops alpha. For example, A=128, R=0, G=0, B=255 becomes 16711680 (255 shifted into
    ''' the blue byte). Reading it back yields opaque blue, so transparency does not survive a round
    ''' trip.
    ''' </summary>
    Function ConvertColorValue(ByVal value As System.Windows.Media.Color) As Object
        Dim tmpColorValue As System.Drawing.Color
        tmpColorValue = System.Drawing.Color.FromArgb(value.A, value.R, value.G, value.B)
        Return System.Drawing.ColorTranslator.ToWin32(tmpColorValue)
    End Function

    ''' <summary>
    ''' The result is boxed as Object. It is converted back to a Color when New assigns it to a
    ''' Color property.
    ''' </summary>
    Function ConvertWin32ColorValue(ByVal ColorValue As Integer) As Object
        Dim tmpColorValue As System.Drawing.Color
        tmpColorValue = System.Drawing.ColorTranslator.FromWin32(ColorValue)
        Return System.Windows.Media.Color.FromArgb(tmpColorValue.A, tmpColorValue.R, tmpColorValue.G, tmpColorValue.B)
    End Function

#End Region

End Class
