' Builds the default form font settings for WPF bindings. The constructor uses a hidden WinForms
' form to read the screen DPI. It then picks a System.Drawing font from per-user registry values
' for style and size. Finally it turns that font into a family name, a pixel size and a WPF font
' weight. Each property setter stores its field and calls PropertyChanged, which raises the
' interface event so bound views update.
Imports System.ComponentModel
Imports Quatero.Basis.Registry
Imports Quatero.Basis.WPFC
Imports System.Drawing

Public Class EvrovanSchriftoptionen
    Implements INotifyPropertyChanged

    Private objSchriftart As String
    Private objSchriftgroesse As Double
    Private objSchriftweight As System.Windows.FontWeight
    Private objSchriftstyle As String


#Region "Properties"


    Public Property Schriftart As String
        Get
            Return objSchriftart
        End Get
        Set(ByVal value As String)
            objSchriftart = value
            ' The string passed must match the property name exactly, or bindings on Schriftart
            ' will not refresh.
            PropertyChanged("Schriftart")
        End Set
    End Property

    Public Property Schriftgroesse As Double
        Get
            Return objSchriftgroesse
        End Get
        Set(ByVal value As Double)
            objSchriftgroesse = value
            PropertyChanged("Schriftgroesse")
        End Set
    End Property

    Public Property Schriftweight As System.Windows.FontWeight
        Get
            Return objSchriftweight
        End Get
        Set(ByVal value As System.Windows.FontWeight)
            objSchriftweight = value
            PropertyChanged("Schriftweight")
        End Set
    End Property

    Public Property Schriftstyle As String
        Get
            Return objSchriftstyle
        End Get
        Set(ByVal value As String)
            objSchriftstyle = value
            PropertyChanged("Schriftstyle")
        End Set
    End Property

#End Region

    Public Sub New()
        Dim sZeichensatz As Font
        Dim FontStyleTmp As FontStyle
        Dim bStandard As Boolean
        ' The hidden form only serves to obtain a Graphics object, whose DpiX gives the screen
        ' scaling.
        Dim oForm As New System.Windows.Forms.Form
        Dim g As Graphics
        Dim lenConv As System.Windows.LengthConverter
        Dim ObjFontWeight As System.Windows.FontWeight

        oForm.Visible = False ' set to false if you don't want to see a window
        g = oForm.CreateGraphics()  ' Create the graphics object

        FontStyleTmp = FontStyle.Regular
        sZeichensatz = New Font("Microsoft Sans Serif", 9.25, FontStyleTmp)
        ' Registry values are applied only below 144 DPI; at 144 or more the 9.25 pt regular font
        ' set above is kept.
        If g.DpiX < 144 Then
            'Und in der Registrierung ist die alte(kleine) Darstellung hinterlegt
            Dim intSchriftStyleRegVal As Integer
            Dim intSchriftGrößeRegVal As Integer

            intSchriftStyleRegVal = RegistryInt.GetSetting(RegistrySection.Benutzer, "Formular_SchriftStyle", 0)

            ' Any stored style value other than 0 selects bold.
            If intSchriftStyleRegVal = 0 Then
                FontStyleTmp = FontStyle.Regular
                bStandard = True
            Else
                FontStyleTmp = FontStyle.Bold
                bStandard = False
            End If

            intSchriftGrößeRegVal = RegistryInt.GetSetting(RegistrySection.Benutzer, "Formular_Schriftgroeße", 0)

            If intSchriftGrößeRegVal = 1 Then
                'STANDARD-GRÖßE(Mittel)
                Dim sngKorrFak As Single
                Dim sngSchriftGröße As Single

                sngKorrFak = 0.75
                sngSchriftGröße = RegistryDouble.GetSetting(RegistrySection.Benutzer, "Formular_SchriftgroeßeMittelKorrFaktor", sngKorrFak)

                ' When the value read equals the 0.75 passed as fallback, it is written back, so
                ' the registry then holds the factor explicitly.
                If sngSchriftGröße = sngKorrFak Then
                    RegistryDouble.SaveSetting(RegistrySection.Benutzer, "Formular_SchriftgroeßeMittelKorrFaktor", sngKorrFak, sngKorrFak)
                End If

                ' The factor is added in points: 9.25 + 0.75 gives 10.0 pt.
                sngSchriftGröße = 9.25 + sngSchriftGröße
                sZeichensatz = New Font("Microsoft Sans Serif", sngSchriftGröße, FontStyleTmp)
            ElseIf intSchriftGrößeRegVal = 2 Then
                Dim sngKorrFak As Single
                Dim sngSchriftGröße As Single

                'Groß
                sngKorrFak = 1.9
                sngSchriftGröße = RegistryDouble.GetSetting(RegistrySection.Benutzer, "Formular_SchriftgroeßeGroßKorrFaktor", sngKorrFak)

                If sngSchriftGröße = sngKorrFak Then
                    RegistryDouble.SaveSetting(RegistrySection.Benutzer, "Formular_SchriftgroeßeGroßKorrFaktor", sngKorrFak, sngKorrFak)
                End If

                ' Example: 9.25 + 1.9 gives 11.15 pt.
                sngSchriftGröße = 9.25 + sngSchriftGröße
                sZeichensatz = New Font("Microsoft Sans Serif", sngSchriftGröße, FontStyleTmp)
            Else
                'Wenn klein ausgewählt worden ist, wurde der Zeichensatz bereits oben gesetzt
                If bStandard = False Then
                    sZeichensatz = New Font("Microsoft Sans Serif", 8.25, FontStyleTmp)
                End If
            End If
        End If

        If sZeichensatz Is Nothing Then
            sZeichensatz = New Font("Microsoft Sans Serif", 8.25, FontStyleTmp)
        End If

        lenConv = New System.Windows.LengthConverter

        ObjFontWeight = System.Windows.FontWeights.Normal
        ' The WPF weight follows the registry style choice made above.
        If sZeichensatz.Style = FontStyle.Bold Then
            ObjFontWeight = System.Windows.FontWeights.Bold
        Else
            ObjFontWeight = System.Windows.FontWeights.Normal
        End If

        Schriftart = sZeichensatz.Name
        ' The point size becomes WPF units, for example 10.0 pt gives about 13.33.
        Schriftgroesse = EvrovanSchriftoptionen.PointsToPixels(Convert.ToDouble(sZeichensatz.Size))
        ' This is assigned to the field, so unlike the name and size no change notification is
        ' raised.
        objSchriftweight = ObjFontWeight
    End Sub


    Public Shared Function PointsToPixels(points As Double) As Double
        ' The ratio is 72 points per inch against 96 WPF units per inch, so 12 pt gives 16.
        Return points * (96 / 72)
    End Function

    ''' <summary>
    ''' The event is declared privately under another name, so listeners reach it only through the
    ''' INotifyPropertyChanged interface.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Sub PropertyChanged(ByVal N As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(N))
    End Sub
End Class
