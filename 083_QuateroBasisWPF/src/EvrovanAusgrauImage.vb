Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Media.Imaging

''' <summary>
''' Image, das wenn IsEnabled = False automatisch ausgegraut wird.
''' </summary>
Public Class EvrovanAusgrauImage
	Inherits Image

	''' <summary>
	''' Overriding the IsEnabled metadata for this type gives every instance the greying
	''' callback without wiring events; the default value stays True.
	''' </summary>
	Shared Sub New()
		IsEnabledProperty.OverrideMetadata(GetType(EvrovanAusgrauImage), New FrameworkPropertyMetadata(True, AddressOf OnAutoGreyScaleImageIsEnabledPropertyChanged))
	End Sub

	''' <summary>
	''' Setzt das Ausgraubild beim deaktivieren.
	''' </summary>
	Private Shared Sub OnAutoGreyScaleImageIsEnabledPropertyChanged(source As System.Windows.DependencyObject, args As System.Windows.DependencyPropertyChangedEventArgs)

		Dim AutoGreyScaleImg = CType(source, EvrovanAusgrauImage)
		Dim IsEnabled = Convert.ToBoolean(args.NewValue)
		If AutoGreyScaleImg IsNot Nothing Then
			If Not IsEnabled Then
				If AutoGreyScaleImg.Source IsNot Nothing Then
					' Convert the Source to grayscale,
					' and set it as source of grayscale image.
					Dim _bitmap = New BitmapImage(New Uri(AutoGreyScaleImg.Source.ToString()))
					' Gray32Float has no alpha channel, so the bitmap is also kept as opacity
					' mask to keep transparent areas transparent.
					AutoGreyScaleImg.Source = New FormatConvertedBitmap(_bitmap, PixelFormats.Gray32Float, Nothing, 0)

					' Set the original image as the opacity mask, thus
					' providing an alpha channel, for better performance.
					AutoGreyScaleImg.OpacityMask = New ImageBrush(_bitmap)
				End If
			Else
				' Set the Source back to its original,
				' and remove the OpacityMask.
				Dim graustufenBild = TryCast(AutoGreyScaleImg.Source, FormatConvertedBitmap)
				' Only a FormatConvertedBitmap is unwrapped; the restored source is the bitmap
				' reloaded from the Uri, not the original source object.
				If graustufenBild IsNot Nothing Then
					AutoGreyScaleImg.Source = graustufenBild.Source
				End If
				AutoGreyScaleImg.OpacityMask = Nothing
			End If
		End If

	End Sub

End Class
