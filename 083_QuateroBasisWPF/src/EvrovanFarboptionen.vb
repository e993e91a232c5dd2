' Reads the form colours and group box border settings from the registry once, in the constructor,
' and exposes them as bindable properties with change notification. With the gradient flag set,
' two Win32 colour integers become FarbeVon and FarbeBis, and each also gets a display brush;
' otherwise a single colour fills both and the display brushes stay Nothing. Colours pass from a
' Win32 integer through System.Drawing.Color to a WPF Color by way of the shared helpers.
Option Compare Text
Imports System.Windows.Media
Imports Quatero.Basis.Registry

Public Class EvrovanFarboptionen
    Implements ComponentModel.INotifyPropertyChanged

    Private objAnzeigeFarbeVon As Brush = Nothing
    Private objAnzeigeFarbeBis As Brush = Nothing

    Private objFarbeVon As System.Windows.Media.Color
    Private objFarbeBis As System.Windows.Media.Color

    Private objEvrovanGroupBox_BorderBrush As Brush = Nothing
    Private intEvrovanGroupBox_BorderThickness As Integer

    Public Sub New()
        ' A single converter is reused to turn "#AARRGGBB" strings into brushes.
        Dim objbc As New System.Windows.Media.BrushConverter

        If RegistryBool.GetSetting(RegistrySection.Allgemein, "FormularHinergrundFarbverlauf", False) Then
            ' Both ends fall back to the same default when their keys are absent.
            FarbeVon = GetWPFColor(RegistryInt.GetSetting(RegistrySection.Allgemein, "FormularFarbeVon", 15329769))
            FarbeBis = GetWPFColor(RegistryInt.GetSetting(RegistrySection.Allgemein, "FormularFarbeBis", 15329769))

            ' A brush is built only when the colour string is not "#00000000" (alpha and all
            ' channels zero); otherwise the display brush stays Nothing.
            If FarbeVon.ToString <> "#00000000" Then
                objAnzeigeFarbeVon = CType(objbc.ConvertFrom(FarbeVon.ToString), Brush)
            End If
            If FarbeBis.ToString <> "#00000000" Then
                objAnzeigeFarbeBis = CType(objbc.ConvertFrom(FarbeBis.ToString), Brush)
            End If
            ' AnzeigeFarbeVon and AnzeigeFarbeBis have no setters, so these explicit calls are the
            ' only notifications ever raised for them.
            PropertyChanged("FarbeVon")
            PropertyChanged("FarbeBis")
            PropertyChanged("AnzeigeFarbeVon")
            PropertyChanged("AnzeigeFarbeBis")
        Else
            ' In the single-colour branch FarbeBis copies FarbeVon, and neither AnzeigeFarbe brush
            ' is set.
            FarbeVon = GetWPFColor(RegistryInt.GetSetting(RegistrySection.Allgemein, "Formularfarbe", 15329769))
            FarbeBis = FarbeVon

        End If

        ' The key is read as a string first to test that it exists, then as an Integer; only
        ' values > 0 produce a brush, so 0 or negative leaves the border brush Nothing.
        If RegistryStr.GetSetting(RegistrySection.Allgemein, "GroupBoxBorderBrush", "") <> "" Then
            Dim myinteger As Integer = RegistryInt.GetSetting(RegistrySection.Allgemein, "GroupBoxBorderBrush", 0)
            If myinteger > 0 Then
                EvrovanGroupBox_BorderBrush = CType(objbc.ConvertFrom(GetWPFColor(myinteger).ToString), Brush)
            End If
        End If
        ' Defaults to a thickness of 1 when the key is absent.
        EvrovanGroupBox_BorderThickness = RegistryInt.GetSetting(RegistrySection.Allgemein, "GroupBoxBorderThickness", 1)

    End Sub

    Public ReadOnly Property AnzeigeFarbeVon As Brush
        Get
            Return objAnzeigeFarbeVon
        End Get
    End Property

    Public ReadOnly Property AnzeigeFarbeBis() As Brush
        Get
            Return objAnzeigeFarbeBis
        End Get
    End Property

    Public Property FarbeVon() As System.Windows.Media.Color
        Get
            Return objFarbeVon
        End Get
        Set(value As System.Windows.Media.Color)
            objFarbeVon = value
            PropertyChanged("FarbeVon")
        End Set
    End Property

    Public Property FarbeBis() As System.Windows.Media.Color
        Get
            Return objFarbeBis
        End Get
        Set(value As System.Windows.Media.Color)
            objFarbeBis = value
            PropertyChanged("FarbeBis")
        End Set
    End Property


    Public Property EvrovanGroupBox_BorderBrush() As Brush
        Get
            Return objEvrovanGroupBox_BorderBrush
        End Get
        Set(value As Brush)
            objEvrovanGroupBox_BorderBrush = value
            PropertyChanged("EvrovanGroupBox_BorderBrush")
        End Set
    End Property

    Public Property EvrovanGroupBox_BorderThickness() As Integer
        Get
            Return intEvrovanGroupBox_BorderThickness
        End Get
        Set(value As Integer)
            intEvrovanGroupBox_BorderThickness = value
            PropertyChanged("EvrovanGroupBox_BorderThickness")
        End Set
    End Property

    ''' <summary>
    ''' FromWin32 reads the integer as 0x00BBGGRR with alpha set to 255, so 255 gives pure red
    ''' (R=255, G=0, B=0).
    ''' </summary>
    Public Shared Function GetWPFColor(ByVal WinFormColorCode As Integer) As System.Windows.Media.Color
        Return ToColor(System.Drawing.ColorTranslator.FromWin32(WinFormColorCode))
    End Function

    ''' <summary>
    ''' The two ToColor overloads are chosen by argument type; GetWPFColor uses the Drawing-to-Media
    ''' one.
    ''' </summary>
    Public Shared Function ToColor(ByVal color__1 As System.Windows.Media.Color) As System.Drawing.Color
        Return System.Drawing.Color.FromArgb(CInt(color__1.A), CInt(color__1.R), CInt(color__1.G), CInt(color__1.B))
    End Function

    Public Shared Function ToColor(ByVal color__1 As System.Drawing.Color) As System.Windows.Media.Color
        Return System.Windows.Media.Color.FromArgb(color__1.A, color__1.R, color__1.G, color__1.B)
    End Function


#Region "NotifyPropertyChanged x IDisposable"
    ''' <summary>
    ''' The interface event is implemented privately under another name; the public PropertyChanged
    ''' method is the only way to raise it, and it accepts any property name.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal N As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(N))
    End Sub
#End Region

End Class
