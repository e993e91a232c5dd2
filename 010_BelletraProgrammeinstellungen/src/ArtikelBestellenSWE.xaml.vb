' Shows the SWE order settings window and binds it to a model holding three order-position marker
' colours. Each colour is loaded from an integer setting with a fixed default. Each setter writes
' the new colour back at once, under the same key, as the text of its Win32 integer, so there is
' no separate save step.
Imports System.Windows.Media

Public Class ArtikelBestellenSWE

  Public Sub New()

    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    DataContext = New ModelArtikelBestellenSWE
  End Sub

End Class

    Public Class ModelArtikelBestellenSWE
      Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged
      Implements ComponentModel.INotifyPropertyChanged

      Private objFarbeSWE_ID1 As Color
      Private objFarbeSWE_ID2 As Color
      Private objFarbeSWE_ID3 As Color

      Public Property SWE_BestPosMarker1Farbe As Color
        Get
          Return objFarbeSWE_ID1
        End Get
        Set(value As Color)
          objFarbeSWE_ID1 = value
          ' ToColor turns the WPF colour into a drawing colour for ColorTranslator.ToWin32. The
          ' integer is saved as text through VorgabeStr, while the constructor reads the same key
          ' through VorgabeInt.
          Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SWE_BestPosMarker1Farbe", CStr(System.Drawing.ColorTranslator.ToWin32(Quatero.Basis.WPF.VisualTools.ToColor(value))))
        End Set
      End Property

      Public Property SWE_BestPosMarker2Farbe As Color
        Get
          Return objFarbeSWE_ID2
        End Get
        Set(value As Color)
          objFarbeSWE_ID2 = value
          Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SWE_BestPosMarker2Farbe", CStr(System.Drawing.ColorTranslator.ToWin32(Quatero.Basis.WPF.VisualTools.ToColor(value))))
        End Set
      End Property

      Public Property SWE_BestPosMarker3Farbe As Color
        Get
          ' Returns the stored colour after a round trip through its string form with
          ' ColorConverter.
          Return Windows.Media.ColorConverter.ConvertFromString(objFarbeSWE_ID3.ToString()) 'eigentlich garnicht gebraucht
        End Get
        Set(value As Color)
          Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SWE_BestPosMarker3Farbe", CStr(System.Drawing.ColorTranslator.ToWin32(Quatero.Basis.WPF.VisualTools.ToColor(value))))
          objFarbeSWE_ID3 = value
        End Set
      End Property

      Private Event CallPropertyChanged As ComponentModel.PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged
      ''' <summary>
      ''' Raises the explicitly implemented INotifyPropertyChanged event for the given property
      ''' name.
      ''' </summary>
      Public Shadows Sub PropertyChanged2(Name As String)
        RaiseEvent CallPropertyChanged(Me, New ComponentModel.PropertyChangedEventArgs(Name))
      End Sub

      Public Sub New()
        Dim CC As New Windows.Media.BrushConverter

        ' The defaults 8421631, 248572 and 12713921 are Win32 integer colours, the same format the
        ' setters write.
        objFarbeSWE_ID1 = Quatero.Basis.WPF.VisualTools.GetWPFColor(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SWE_BestPosMarker1Farbe", 8421631))
        objFarbeSWE_ID2 = Quatero.Basis.WPF.VisualTools.GetWPFColor(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SWE_BestPosMarker2Farbe", 248572))
        objFarbeSWE_ID3 = Quatero.Basis.WPF.VisualTools.GetWPFColor(Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SWE_BestPosMarker3Farbe", 12713921))
      End Sub
    End Class
