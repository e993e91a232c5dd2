''' <summary>
''' Provides a settings view whose constructor attaches a new model holding three marker colours for
''' order positions. The model reads each colour from an integer setting with a fallback default
''' when it is built, and exposes it as a WPF colour. Each setter persists the colour at once as a
''' Win32 colour value under the same key, so nothing is saved on unload. No PropertyChanged
''' notification is raised when a colour changes.
''' </summary>
Public Class ArtikelBestellenWarEingang
    Inherits Schnittstellen.VorgabeViewControl

    Sub New()
        InitializeComponent()
        DataContext = New ModelArtikelBestellenWarEingang
    End Sub

End Class

Public Class ModelArtikelBestellenWarEingang
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Backing fields filled in the constructor. The getters for markers 1 and 2 return them
    ''' directly.
    ''' </summary>
    Private objFarbeSWE_ID1, objFarbeSWE_ID2, objFarbeSWE_ID3 As System.Windows.Media.Color
    Public Property SWE_BestPosMarker1Farbe As System.Windows.Media.Color
        Get
            Return objFarbeSWE_ID1
        End Get
        Set(value As System.Windows.Media.Color)
            objFarbeSWE_ID1 = value
            ' Stores the value, then writes it immediately to the setting of the same name.
            Call Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SWE_BestPosMarker1Farbe", CStr(System.Drawing.ColorTranslator.ToWin32(Quatero.Basis.WPF.VisualTools.ToColor(value))))
        End Set
    End Property
    Public Property SWE_BestPosMarker2Farbe As System.Windows.Media.Color
        Get
            Return objFarbeSWE_ID2
        End Get
        Set(value As System.Windows.Media.Color)
            objFarbeSWE_ID2 = value
            Call Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SWE_BestPosMarker2Farbe", CStr(System.Drawing.ColorTranslator.ToWin32(Quatero.Basis.WPF.VisualTools.ToColor(value))))
        End Set
    End Property
    Public Property SWE_BestPosMarker3Farbe As System.Windows.Media.Color
        Get
            ' Round-trips the colour through its string form, which yields an equal Color value.
            Return CType(System.Windows.Media.ColorConverter.ConvertFromString(objFarbeSWE_ID3.ToString), System.Windows.Media.Color)
        End Get
        Set(value As System.Windows.Media.Color)
            ' Unlike markers 1 and 2, this setter persists the value before updating the field.
            Call Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SWE_BestPosMarker3Farbe", CStr(System.Drawing.ColorTranslator.ToWin32(Quatero.Basis.WPF.VisualTools.ToColor(value))))
            objFarbeSWE_ID3 = value
        End Set
    End Property


    ''' <summary>
    ''' A separate INotifyPropertyChanged event that can only be raised by name through
    ''' PropertyChanged2.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged2(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

    Sub New()
        Dim converter As System.Windows.Media.BrushConverter = New System.Windows.Media.BrushConverter
        ' The defaults apply when a setting is absent. Values are read as integers via VorgabeInt
        ' but written as strings via VorgabeStr under the same key.
        objFarbeSWE_ID1 = Quatero.Basis.WPF.VisualTools.GetWPFColor(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SWE_BestPosMarker1Farbe", CInt(&H8080FF)))
        objFarbeSWE_ID2 = Quatero.Basis.WPF.VisualTools.GetWPFColor(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SWE_BestPosMarker2Farbe", CInt(&H3CAFC)))
        objFarbeSWE_ID3 = Quatero.Basis.WPF.VisualTools.GetWPFColor(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SWE_BestPosMarker3Farbe", CInt(&HC1FFC1)))
    End Sub

End Class
